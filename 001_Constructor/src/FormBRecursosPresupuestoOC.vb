' Lists the resources of one budget so the user can pick one and hand it back to the caller
' through shared global variables. Load copies the current action and budget key from globals,
' optionally refreshes the budget's resources, fills the filter controls and runs the first query.
' The filter text boxes and combos feed both Buscar, which fills the grid from a stored procedure,
' and Imprimir, which passes them to a report. Seleccionar writes the chosen row's IdRec, Nombre
' and Unidad into VELTEVIK_varstr1..3 and closes the form, so the caller reads them after it
' closes. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Public Class FormBRecursosPresupuestoOC

    Public wIdPpto As String
    Public wtipocalc As Integer
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Load resets this to empty; when it is non-empty, Buscar moves the grid to the row whose
    ''' IdRec matches it.
    ''' </summary>
    Public KeyBuscar As String


    ''' <summary>
    ''' Activated also fires when the form regains focus, for example after the class dialog closes,
    ''' so the grid is requeried with the newly filled class filter.
    ''' </summary>
    Private Sub FormBRecursosPresupuestoOC_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBRecursosPresupuestoOC_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRecursosPresupuestoOC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These globals must be copied here, because ButtonAyudaClase_Click and ButtonAyuda_Click
        ' later overwrite VELTEVIK_AccionActual and VELTEVIK_LlaveActual.
        MOD_AccionActual = VELTEVIK_AccionActual

        wIdPpto = VELTEVIK_LlaveActual

        KeyBuscar = ""

        ' Answering Yes runs Actualiza_Recursos_Presupuesto before any query, so the grid shows
        ' the refreshed data.
        If MsgBox("¿ Actualizar informacion de Recursos ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            wtipocalc = 0
            Actualiza_Recursos_Presupuesto(CLng(wIdPpto))
        Else
            wtipocalc = 0
        End If

        ' Inicia_campos sets a fixed date in DTPFechaAct, and the next lines overwrite it, so this
        ' call must come first.
        Inicia_campos()

        Dim wfecha As String = Fechas_Retornar_Hasta()
        DTPFechaAct.Text = wfecha.ToString

        Buscar()

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Seleccionar()
    End Sub

    ''' <summary>
    ''' The procedure receives its arguments by position, so the order of the placeholders must
    ''' match its parameter list.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim Wsql As String
        Wsql = "exec TORVEREX_obrapresupanalisis_VerRecursos "
        Wsql = Wsql & "@cliente"
        Wsql = Wsql & ",@empresa"
        Wsql = Wsql & ",@idppto"
        Wsql = Wsql & ",@tipocalc"

        Wsql = Wsql & ",@idrec"
        Wsql = Wsql & ",@nombre"
        Wsql = Wsql & ",@clase"
        Wsql = Wsql & ",@nombreclase"
        Wsql = Wsql & ",@constock"

        Wsql = Wsql & ",@tipocosto"
        Wsql = Wsql & ",@fechaact"

        Wsql = Wsql & ",@ultimo"

        Dim da As New SqlClient.SqlDataAdapter(Wsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@idppto", wIdPpto)
        da.SelectCommand.Parameters.AddWithValue("@tipocalc", wtipocalc)
        ' IIf yields the text itself in both cases, so an empty filter is sent as an empty string,
        ' never as a null.
        da.SelectCommand.Parameters.AddWithValue("@idrec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@nombreclase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@constock", IIf(ComboConStock.Text <> "", ComboConStock.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@tipocosto", IIf(ComboTipoCosto.Text <> "", ComboTipoCosto.Text, ""))
        ' CStr formats the date using the current culture, while Imprimir passes the same value as
        ' a Date.
        da.SelectCommand.Parameters.AddWithValue("@fechaact", CStr(DTPFechaAct.Value))
        da.SelectCommand.Parameters.AddWithValue("@ultimo", "")
        Dim bs As New BindingSource
        Dim dt As New DataTable

        da.Fill(dt)
        bs.DataSource = dt

        ' The grid is bound to the DataTable itself and is rebound to the BindingSource only when
        ' a key is being searched for.
        DGVBuscar.DataSource = bs.DataSource

        Cierra_Coneccion()

        If KeyBuscar <> "" Then
            Dim indice As Integer = bs.Find("IdRec", KeyBuscar)
            bs.Position = indice
            DGVBuscar.DataSource = bs
            ' Find returns -1 when no row matches, and scrolling to -1 would throw, so scrolling
            ' only happens on a hit.
            If Not indice < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = indice

            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the report file, points every table at the configured server and database, passes the
    ''' same filters as Buscar, shows the report modally, then disposes it.
    ''' </summary>
    Private Sub Imprimir()

        Dim miReporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim miTabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim infoLogin As New CrystalDecisions.Shared.ConnectionInfo
        Dim infotabla As CrystalDecisions.Shared.TableLogOnInfo
        Dim PrintFORM As New FormInformes


        miReporte.Load(VELTEVIK_RutaInformes & "\Lis_RecursosPresupuesto.rpt")

        miReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, _
                                   VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        'Recorremos nuestro informe en bucle para ir poniendo nombre,usuario y password en todas 
        'las tablas de nuestro informe
        For Each miTabla In miReporte.Database.Tables

            infoLogin.ServerName = VELTEVIK_Conn_ftp
            infoLogin.DatabaseName = VELTEVIK_Conn_bdatos
            infoLogin.UserID = VELTEVIK_Conn_usuario
            infoLogin.Password = VELTEVIK_Conn_clave

            infotabla = miTabla.LogOnInfo
            infotabla.ConnectionInfo = infoLogin

            miTabla.ApplyLogOnInfo(infotabla)
            miTabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Rewrites each table location as database.dbo.table, so the report reads from the
            ' configured database.
            miTabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & miTabla.Name

        Next

        miReporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        miReporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        miReporte.SetParameterValue("@IdPpto", wIdPpto)

        miReporte.SetParameterValue("@idrec", TxtIdRec.Text)
        miReporte.SetParameterValue("@nombre", TxtNombre.Text)
        miReporte.SetParameterValue("@clase", TxtClase.Text)
        miReporte.SetParameterValue("@Nombreclase", TxtNombreClase.Text)
        miReporte.SetParameterValue("@constock", ComboConStock.Text)

        ' @Vigente is always sent empty.
        miReporte.SetParameterValue("@Vigente", "")
        miReporte.SetParameterValue("@tipocosto", ComboTipoCosto.Text)
        miReporte.SetParameterValue("@FechaAct", CDate(DTPFechaAct.Value))


        PrintFORM.CrystalReportViewer1.ReportSource = miReporte
        PrintFORM.ShowDialog()
        PrintFORM.Dispose()
        miReporte.Close()
        miReporte.Dispose()

    End Sub

    Private Sub Inicia_campos()

        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtNombreClase.Text = ""
        TxtClase.Text = ""
        ' Placeholder date; Load replaces it right after this method returns.
        DTPFechaAct.Value = "01-01-2020"

        ' Items are appended rather than replaced; this method is called once, from Load, so each
        ' list is filled only once.
        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ComboTipoCosto.Items.Add("")
        ' aTipoCosto must hold at least six entries, indices 0 to 5.
        ComboTipoCosto.Items.Add(aTipoCosto(0))
        ComboTipoCosto.Items.Add(aTipoCosto(1))
        ComboTipoCosto.Items.Add(aTipoCosto(2))
        ComboTipoCosto.Items.Add(aTipoCosto(3))
        ComboTipoCosto.Items.Add(aTipoCosto(4))
        ComboTipoCosto.Items.Add(aTipoCosto(5))
        ComboTipoCosto.SelectedIndex = 0

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ButtonSeleccionar.Visible = True

    End Sub

    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    ''' <summary>
    ''' A value is returned only when a current cell exists and is selected; otherwise the user is
    ''' warned and the form stays open.
    ''' </summary>
    Private Sub Seleccionar()

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                VELTEVIK_varstr1 = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value

                Me.Close()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If

        Else
            MsgBox("Debe seleccionar Recurso.")
        End If

    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click

        Dim fapa As New FormERecursosClase

        ' Clearing these first means that cancelling the class dialog leaves both class filters
        ' empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' This overwrites the global action, which is why Load copied it into MOD_AccionActual
        ' beforehand.
        VELTEVIK_AccionActual = "Seleccionar1"

        fapa.ShowDialog()

        TxtClase.Text = VELTEVIK_varstr1
        TxtNombreClase.Text = VELTEVIK_varstr2

    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim wayuda As New FormAAyuda

        ' The help form reads this form's name from the shared key and opens non-modally, so this
        ' form stays usable.
        VELTEVIK_LlaveActual = "FormBRecursosPresupuestoOC"
        wayuda.Show()

    End Sub
End Class
