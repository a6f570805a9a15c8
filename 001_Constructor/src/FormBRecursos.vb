' Searches resources with a stored procedure and shows them in DGVBuscar. The search is filtered
' by the text boxes, the combos and a three-level class tree, and from the results the user can
' create, edit, pick or print resources. When VELTEVIK_Obra is set, a second tab keeps a
' critical-stock list for that work: checked resources that have stock are added, rows are
' removed, StockMinimo and APedir are edited in place, and checked rows with a nonzero quantity go
' to FormECompraSR through TablaRecurso. Other forms exchange data with this one only through
' VELTEVIK_ globals, which are set before each ShowDialog and read after it. KeyBuscar holds the
' code each grid refresh scrolls back to. Option Compare Text makes every string comparison here,
' such as "Mexico", "Seleccionar" or "Si", case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormBRecursos
    Inherits System.Windows.Forms.Form
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdRec to find and scroll to after Buscar or BuscarStockCritico reloads its grid. An empty
    ''' value means no repositioning; Load clears it and Nuevo and Editar set it.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Rows handed to FormECompraSR by ButtonSR, emptied again after that dialog closes. Its three
    ''' columns are added in Inicia_campos, so that method must run only once per form, because
    ''' adding the same column names again throws.
    ''' </summary>
    Public TablaRecurso As New DataTable
    Public XDesdeRecVenta As String

    Private Sub FormBRecursos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormBRecursos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBRecursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' VELTEVIK_AccionActual is read once, before anything else runs. Nuevo, Editar and
        ' ButtonAyudaClase overwrite it for their own dialogs, so MOD_AccionActual is what keeps
        ' the mode this form was opened in.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        ' Inicia_campos clears TxtIdRec and selects the blank ComboTipoUso entry, so the preset
        ' keys from the caller must be assigned after it, not before.
        Inicia_campos()
        ' The caller can pre-filter by code and usage type through VELTEVIK_LlaveActual6 and
        ' VELTEVIK_LlaveActual8. No search runs on load, so the grid stays empty until Buscar is
        ' pressed or a level-3 class is clicked.
        TxtIdRec.Text = VELTEVIK_LlaveActual6
        ComboTipoUso.Text = VELTEVIK_LlaveActual8

        Inicia_Usuario()
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True

        Else
            ButtonSeleccionar.Enabled = False
        End If

        ' Without a work the critical-stock tab is detached from the tab control by clearing its
        ' Parent, so it can't be selected and TabRecursos_SelectedIndexChanged never loads it.
        If VELTEVIK_Obra = "" Then
            TabStockCritico.Parent = Nothing
            ButtonInsertarSelec.Visible = False
            ButtonBorrarSelec.Visible = False


        End If

        ' Binding level 1 selects its first row and raises SelectedIndexChanged, which loads level
        ' 2, whose own selection change loads level 3. The whole cascade therefore fills from this
        ' one call.
        Llena_ClaseN1()


    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    ''' <summary>
    ''' A double-click follows the mode the form was opened in: it returns the row to the caller in
    ''' selection mode and opens the edit dialog otherwise.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
    Private Sub Nuevo()
        Dim f As New Form
        ' The country picks the edit form. The dialog reports back only through the VELTEVIK_ globals,
        ' not through a return value.
        f = IIf(VELTEVIK_Pais.ToString = "Mexico", FormERecursosM, FormERecursos)
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_varstr1 = ""
        f.ShowDialog()
        ' VELTEVIK_varstr1 was cleared before the dialog, so KeyBuscar ends up as whatever code the
        ' dialog left there. If it is still empty, the refreshed grid is not positioned.
        KeyBuscar = VELTEVIK_varstr1
        Buscar()
        ' The critical-stock refresh happens only when a work is set, which matches when its tab
        ' is present.
        If VELTEVIK_Obra <> "" Then
            BuscarStockCritico()
        End If

    End Sub
    ''' <summary>
    ''' Does nothing unless a cell is current and selected. With FullRowSelect, a click anywhere on
    ''' a row makes that true. "Editar" opens the edit dialog keyed on the row's IdRec,
    ''' "Seleccionar" returns the row and closes, and any other Param value does nothing.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        Dim f As New Form
        f = IIf(VELTEVIK_Pais.ToString = "Mexico", FormERecursosM, FormERecursos)

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If (DGVBuscar.CurrentCell.Selected) Then

                If Param = "Editar" Then

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    ' After the dialog, Buscar reloads with the same filters and scrolls back to
                    ' this code. If the edit moved the row out of the filter, Find returns -1 and
                    ' no scrolling happens.
                    KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                    f.ShowDialog()
                    Buscar()


                    If VELTEVIK_Obra <> "" Then
                        BuscarStockCritico()
                    End If

                ElseIf Param = "Seleccionar" Then

                    ' In selection mode the caller receives code, name, unit and cost type in
                    ' VELTEVIK_varstr1 to VELTEVIK_varstr4 after this form closes.
                    VELTEVIK_varstr1 = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr3 = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr4 = DGVBuscar("TipoCosto", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Closing raises FormClosing, which runs ClearMemory; the caller then reads
                    ' the four globals set above.
                    Me.Close()

                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds an exec of the search procedure with nine named parameters. Each filter is sent as
    ''' its control's text, and a blank control sends "", so every filter is always supplied.
    ''' </summary>
    Private Sub Buscar()
        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)
        Dim miSQL As String
        miSQL = "exec TORVEREX_mrecursos_buscar @Cliente,@Empresa"
        miSQL = miSQL & ",@IdRec"
        miSQL = miSQL & ",@Nombre"
        miSQL = miSQL & ",@Clase"
        ' The class-name filter is taken from the level-3 list each time, which replaces both a
        ' typed value and the Lee_Opciones default set in Inicia_campos. A ListBox with no
        ' selection gives "", which sends an empty class-name filter.
        TxtNombreClase.Text = ListBClaseN3.Text
        miSQL = miSQL & ",@NombreClase"
        miSQL = miSQL & ",@TipoCosto"
        miSQL = miSQL & ",@ConStock"
        miSQL = miSQL & ",@Vigente"
        miSQL = miSQL & ",@TipoUso"

        ' Parameters are matched by name, so the AddWithValue order need not follow the exec
        ' string, but every name must appear in both.
        Dim da As New SqlClient.SqlDataAdapter(miSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(Me.TxtIdRec.Text <> "", Me.TxtIdRec.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(Me.TxtNombre.Text <> "", Me.TxtNombre.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Clase", IIf(Me.TxtClase.Text <> "", Me.TxtClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(Me.TxtNombreClase.Text <> "", Me.TxtNombreClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@TipoCosto", IIf(Me.ComboTipoCosto.Text <> "", Me.ComboTipoCosto.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@ConStock", IIf(Me.ComboConStock.Text <> "", Me.ComboConStock.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Vigente", IIf(Me.ComboVigente.Text <> "", Me.ComboVigente.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@TipoUso", IIf(Me.ComboTipoUso.Text <> "", Me.ComboTipoUso.Text, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
            ' An empty result is raised only to reach the MsgBox. The Catch does not rethrow, so
            ' the connection is still closed and the grid is bound to the empty table. If Fill
            ' itself fails, bs.DataSource stays Nothing and the grid is cleared.
            If (dt.Rows.Count = 0) Then
                Throw New Exception("No se encontro Ningun Registro")
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> "" Then
            ' Find returns the row index of the first IdRec equal to KeyBuscar, or -1. For
            ' example, a match at row 4 sets Position 4 and makes row 4 the first row shown.
            Dim aa As Integer = bs.Find("IdRec", KeyBuscar)
            bs.Position = aa

            ' The grid is rebound to bs instead of the bare table so that its current row follows
            ' bs.Position.
            DGVBuscar.DataSource = bs
            If aa >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = aa
            End If

        End If
        ' The button is enabled after any search, even an empty one, because Editar checks for a
        ' current selected cell itself.
        ButtonEditar.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads the critical-stock list for VELTEVIK_Obra. Unlike Buscar, it shows no message when the list
    ''' is empty, and it uses the same KeyBuscar positioning.
    ''' </summary>
    Private Sub BuscarStockCritico()
        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)
        Dim miSQL As String
        ' Only client, company and work are passed, so none of the search-tab filters affect this
        ' list.
        miSQL = "exec TORVEREX_obrapresupanalisis_VerRecursos5 @Cliente,@Empresa,@Obra"

        Dim da As New SqlClient.SqlDataAdapter(miSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default
        DGVStockCritico.DataSource = bs.DataSource
        DGVStockCritico.Refresh()
        If KeyBuscar <> "" Then
            ' KeyBuscar is matched against this list's IdRec column. A resource that was edited
            ' but is not in the critical-stock list leaves the position unchanged.
            Dim aa As Integer = bs.Find("IdRec", KeyBuscar)
            bs.Position = aa

            DGVStockCritico.DataSource = bs
            If aa >= 0 Then
                DGVStockCritico.FirstDisplayedScrollingRowIndex = aa
            End If

        End If
        ButtonEditar.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads Lis_Recursos.rpt from the VELTEVIK_RutaInformes folder, sets the logon both on the
    ''' document and on each table, passes the current search filters, and shows it in a modal
    ''' viewer. ComboTipoUso is not passed to the report.
    ''' </summary>
    Private Sub Imprimir()
        Dim _Reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim FCrystal As New FormInformes
        _Reporte.Load(VELTEVIK_RutaInformes & "\Lis_Recursos.rpt")
        _Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim Table As CrystalDecisions.CrystalReports.Engine.Table
        ' One ConnectionInfo is reused for every table and refilled with the same values on each
        ' pass.
        Dim myConnectionInfo As New ConnectionInfo
        For Each Table In _Reporte.Database.Tables
            Dim InfoLogon As TableLogOnInfo

            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave

            InfoLogon = Table.LogOnInfo
            InfoLogon.ConnectionInfo = myConnectionInfo
            Table.ApplyLogOnInfo(InfoLogon)

            Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Each table is repointed to VELTEVIK_Conn_bdatos.dbo.<table>, so the report reads from the
            ' configured database whatever database it was designed against.
            Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name

        Next
        ' These parameter names must match those defined in the report. A name the report lacks
        ' makes SetParameterValue throw.
        _Reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        _Reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        _Reporte.SetParameterValue("@idrec", Me.TxtIdRec.Text)
        _Reporte.SetParameterValue("@nombre", Me.TxtNombre.Text)
        _Reporte.SetParameterValue("@clase", Me.TxtClase.Text)
        _Reporte.SetParameterValue("@Nombreclase", Me.TxtNombreClase.Text)
        _Reporte.SetParameterValue("@vigente", Me.ComboVigente.Text)
        _Reporte.SetParameterValue("@constock", Me.ComboConStock.Text)
        _Reporte.SetParameterValue("@tipocosto", Me.ComboTipoCosto.Text)
        FCrystal.CrystalReportViewer1.ReportSource = _Reporte
        FCrystal.ShowDialog()
        ' ShowDialog blocks, so the document is closed and disposed only after the viewer has been
        ' dismissed.
        _Reporte.Close()
        _Reporte.Dispose()
    End Sub
    ''' <summary>
    ''' Each combo starts with a blank entry meaning no filter, which Buscar sends as "".
    ''' ComboVigente starts at index 1 ("Si"). aComboTipoUsoRec must hold at least two items and
    ''' aTipoCosto at least six.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = Lee_Opciones("DefNombreClase")
        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0
        ComboTipoUso.Items.Add("")
        ComboTipoUso.Items.Add(aComboTipoUsoRec(0))
        ComboTipoUso.Items.Add(aComboTipoUsoRec(1))
        ComboTipoUso.SelectedIndex = 0
        ComboTipoCosto.Items.Add("")
        ComboTipoCosto.Items.Add(aTipoCosto(0))
        ComboTipoCosto.Items.Add(aTipoCosto(1))
        ComboTipoCosto.Items.Add(aTipoCosto(2))
        ComboTipoCosto.Items.Add(aTipoCosto(3))
        ComboTipoCosto.Items.Add(aTipoCosto(4))
        ComboTipoCosto.Items.Add(aTipoCosto(5))
        ComboTipoCosto.SelectedIndex = 0
        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 1
        ButtonEditar.Enabled = False
        ' Full-row, single selection makes the clicked row's CurrentCell selected, which Editar
        ' requires before it acts.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False


        TablaRecurso.Columns.Add("idRec", GetType(System.String))
        TablaRecurso.Columns.Add("idRecurso", GetType(System.Int64))
        TablaRecurso.Columns.Add("Apedir", GetType(System.Double))

    End Sub

    Private Sub Inicia_Usuario()
        ' Only New is gated here. When Valida_Usuario returns False the button is disabled, and
        ' Editar and Seleccionar stay available.
        If Not Valida_Usuario("B9", 2) Then ButtonNuevo.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the class picker and copies the code it leaves in VELTEVIK_varstr1 into TxtClase. The
    ''' global is cleared first, so a picker that sets nothing leaves TxtClase empty instead of
    ''' holding a stale code.
    ''' </summary>
    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim FForm As New FormERecursosClase

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FForm.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ff As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBRecursos"
        ' The help form is shown modeless and learns which form called it only through
        ' VELTEVIK_LlaveActual.
        ff.Show()
    End Sub


#Region "1 Niveles"
    ''' <summary>
    ''' The procedure name is sent without exec. SQL Server runs a procedure named as the first
    ''' statement of a batch, so this still calls it. Fill is not wrapped in Try, so a failure
    ''' reaches Load.
    ''' </summary>
    Private Sub Llena_ClaseN1()
        Dim da As SqlDataAdapter
        Dim sql As String
        Dim ds As New DataSet
        sql = "TORVEREX_MRecclases_LlenaClaseN1" & " @Cliente,@Empresa"
        Abre_Coneccion(False)
        da = New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.Fill(ds, "Clase")
        ListBClaseN1.DisplayMember = "Nombre"
        ListBClaseN1.ValueMember = "Clase"
        ListBClaseN1.DataSource = ds.Tables("Clase")
        Cierra_Coneccion()
    End Sub
    Private Sub Llena_ClaseN2()
        Dim da As SqlDataAdapter
        Dim sql As String
        Dim ds As New DataSet
        sql = "exec TORVEREX_Mrecclases_LlenaClaseN2 @Clase,@Cliente,@Empresa"
        Abre_Coneccion(False)
        da = New SqlDataAdapter(sql, Conn)
        ' Requires a selected level-1 item. SelectedValue is Nothing without one, and ToString
        ' would then throw.
        da.SelectCommand.Parameters.AddWithValue("@Clase", ListBClaseN1.SelectedValue.ToString)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' The table is filled as "clase" and read as "Clase". DataSet table lookup ignores case
        ' when the names differ only by case, so the bind finds it.
        da.Fill(ds, "clase")
        ListBClaseN2.DisplayMember = "Nombre"
        ListBClaseN2.ValueMember = "Clase"
        ListBClaseN2.DataSource = ds.Tables("Clase")
        Cierra_Coneccion()
    End Sub
    Private Sub Llena_ClaseN3()
        Dim da As SqlDataAdapter
        Dim sql As String
        Dim ds As New DataSet
        sql = "exec TORVEREX_MRecclases_LlenaClaseN3 @Clase,@Cliente,@Empresa"
        Abre_Coneccion(False)
        da = New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Clase", ListBClaseN2.SelectedValue.ToString)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.Fill(ds, "clase")
        ' Here DataSource is set before DisplayMember and ValueMember. The only thing later read
        ' is Text, which follows DisplayMember once it is set.
        ListBClaseN3.DataSource = ds.Tables("Clase")
        ListBClaseN3.DisplayMember = "Nombre"
        ListBClaseN3.ValueMember = "Clase"
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Handles ListBClaseN1 despite its name. Each level-1 change reloads level 2, which in turn
    ''' reloads level 3.
    ''' </summary>
    Private Sub ListBArea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBClaseN1.SelectedIndexChanged
        Llena_ClaseN2()
    End Sub

    Private Sub ListBClaseN2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBClaseN2.SelectedIndexChanged
        Llena_ClaseN3()

    End Sub

    ''' <summary>
    ''' A search runs on Click, not on selection change, so refills of the cascade never start
    ''' searches on their own.
    ''' </summary>
    Private Sub ListBClaseN3_Click(sender As Object, e As System.EventArgs) Handles ListBClaseN3.Click

        TxtNombreClase.Text = ListBClaseN3.Text
        Buscar()
    End Sub

#End Region

#Region "Stock Critico"

    ''' <summary>
    ''' Sends only checked rows whose conStock reads "Si", compared without regard to case. Other
    ''' checked rows are skipped silently. Each row is its own procedure call, and the list is
    ''' reloaded once at the end.
    ''' </summary>
    Private Sub ButtonInsertarSelec_Click(sender As Object, e As EventArgs) Handles ButtonInsertarSelec.Click
        For Each r As DataGridViewRow In DGVBuscar.Rows
            If Convert.ToBoolean(r.Cells("Sel").Value) Then
                If (r.Cells("conStock").Value.ToString = "Si") Then
                    actualizarStockCritico(r.Cells("idRecurso").Value.ToString, "insertar")
                End If
            End If
        Next
        BuscarStockCritico()
    End Sub
    ''' <summary>
    ''' Calls the stock procedure for one resource in VELTEVIK_Obra with StockMinimo and APedir
    ''' fixed at 0. Accion is "insertar" or "quitar" from the two callers. Text that is not a number
    ''' in IdRecurso makes Convert.ToInt64 throw before anything is sent.
    ''' </summary>
    Private Sub actualizarStockCritico(ByVal IdRecurso As String, ByVal Accion As String)

        Abre_Coneccion(False)

        Dim m_Command As New SqlCommand
        Dim m_Reader As SqlDataReader

        m_Command = New SqlCommand("TORVEREX_mrecursos_ActualizarStockCritico", Conn)
        m_Command.CommandType = CommandType.StoredProcedure   'StoredProcedure

        ' The string parameters are declared VarChar(10), and SqlClient cuts longer values to that
        ' size when sending.
        Dim param As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
        param.Value = VELTEVIK_Cliente
        m_Command.Parameters.Add(param)

        Dim param2 As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
        param2.Value = VELTEVIK_Empresa
        m_Command.Parameters.Add(param2)

        Dim param9 As SqlParameter = New SqlParameter("@Obra", SqlDbType.VarChar, 10)
        param9.Value = VELTEVIK_Obra
        m_Command.Parameters.Add(param9)


        Dim param4 As SqlParameter = New SqlParameter("@idRecurso", SqlDbType.BigInt)
        param4.Value = Convert.ToInt64(IdRecurso)
        m_Command.Parameters.Add(param4)

        Dim param5 As SqlParameter = New SqlParameter("@StockMinimo", SqlDbType.BigInt)
        param5.Value = 0
        m_Command.Parameters.Add(param5)

        Dim param8 As SqlParameter = New SqlParameter("@APedir", SqlDbType.BigInt)
        param8.Value = 0
        m_Command.Parameters.Add(param8)

        Dim param7 As SqlParameter = New SqlParameter("@Accion", SqlDbType.VarChar, 30)
        param7.Value = Accion
        m_Command.Parameters.Add(param7)

        ' Only the procedure's effect matters here; the reader is never read.
        m_Reader = m_Command.ExecuteReader()

        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Unchecks the first column in every DGVBuscar row. Both branches assign False, so the result
    ''' is the same whatever a cell held.
    ''' </summary>
    Private Sub ButtonBorrarSelec_Click(sender As Object, e As EventArgs) Handles ButtonBorrarSelec.Click
        For i As Integer = 0 To DGVBuscar.Rows.Count - 1
            If (DGVBuscar.Rows(i).Cells(0).Value = True) Then
                DGVBuscar.Rows(i).Cells(0).Value = False
            Else
                DGVBuscar.Rows(i).Cells(0).Value = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves an edited StockMinimo or APedir cell straight to dbo.mrecStockCritico, keyed by the
    ''' row's idRecurso2. The current-cell checks limit the update to edits on the selected cell,
    ''' and the outer Try reports any other error.
    ''' </summary>
    Private Sub DGVStockCritico_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVStockCritico.CellValueChanged
        Try


            Dim columna As String = DGVStockCritico.Columns(e.ColumnIndex).Name
            Select Case columna
                Case "StockMinimo"

                    If Not (IsNothing(DGVStockCritico.CurrentCell)) Then
                        If (DGVStockCritico.CurrentCell.Selected) Then

                            Abre_Coneccion(False)
                            Dim m_Command As New SqlCommand
                            m_Command.CommandText = String.Format("UPDATE dbo.mrecStockCritico SET StockMinimo = @StockMinimo WHERE idRecurso = @idRecurso")
                            m_Command.Parameters.AddWithValue("@StockMinimo", DGVStockCritico.CurrentRow.Cells("StockMinimo").Value)
                            m_Command.Parameters.AddWithValue("@idRecurso", DGVStockCritico.CurrentRow.Cells("idRecurso2").Value)

                            m_Command.Connection = Conn
                            Dim m_Command2 As SqlCommand = m_Command
                            Dim m_Reader As SqlDataReader

                            Try
                                m_Reader = m_Command2.ExecuteReader()

                            Catch ex As Exception
                                MessageBox.Show("Problemas al actualizar valor, intenta nuevamente" & ex.ToString)
                            End Try

                            ' Reloading after the save makes the grid show what was stored. The
                            ' reload rebinds the grid, which replaces the row being edited.
                            BuscarStockCritico()
                            Cierra_Coneccion()
                        End If
                    End If


                Case "APedir"

                    If Not (IsNothing(DGVStockCritico.CurrentCell)) Then
                        If (DGVStockCritico.CurrentCell.Selected) Then
                            ' A DBNull cell counts as 0. For example, a cleared cell passes this
                            ' check and stores 0, while text that is not a number shows a message
                            ' and sends nothing.
                            If (IsNumeric(IIf((DBNull.Value.Equals(DGVStockCritico.CurrentRow.Cells("APedir").Value)), 0, DGVStockCritico.CurrentRow.Cells("APedir").Value))) Then

                                Abre_Coneccion(False)
                                Dim m_Command As New SqlCommand

                                m_Command.CommandText = String.Format("UPDATE dbo.mrecStockCritico SET APedir = @APedir WHERE idRecurso = @idRecurso")
                                m_Command.Parameters.AddWithValue("@APedir", IIf((DBNull.Value.Equals(DGVStockCritico.CurrentRow.Cells("APedir").Value)), 0, DGVStockCritico.CurrentRow.Cells("APedir").Value))
                                m_Command.Parameters.AddWithValue("@idRecurso", DGVStockCritico.CurrentRow.Cells("idRecurso2").Value)
                                m_Command.Connection = Conn

                                Dim m_Command2 As SqlCommand = m_Command

                                Dim m_Reader As SqlDataReader

                                Try
                                    m_Reader = m_Command2.ExecuteReader()

                                Catch ex As Exception
                                    MessageBox.Show("Problemas al actualizar valor, intenta nuevamente " & ex.ToString)
                                End Try
                                BuscarStockCritico()
                                Cierra_Coneccion()
                            Else
                                MsgBox("Ingresar valor numèrico")

                            End If
                        End If

                    End If
            End Select

        Catch ex As Exception
            MessageBox.Show("Problemas al actualizar valor, intenta nuevamente " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Needs a current, selected cell in the stock grid, then gathers every checked row into
    ''' TablaRecurso. Rows with a numeric nonzero APedir are added, a zero value warns once for each
    ''' row, and values that are not numbers are skipped silently.
    ''' </summary>
    Private Sub ButtonSR_Click(sender As Object, e As EventArgs) Handles ButtonSR.Click
        Dim FCompraSRG As FormECompraSR

        Try
            FCompraSRG = New FormECompraSR

            If Not (IsNothing(DGVStockCritico.CurrentCell)) Then
                If (DGVStockCritico.CurrentCell.Selected) Then

                    VELTEVIK_AccionActual = "DesdeStockCritico"
                    For Each r As DataGridViewRow In DGVStockCritico.Rows
                        If Convert.ToBoolean(r.Cells("SelStock").Value) Then

                            If IsNumeric(r.Cells("APedir").Value) Then
                                ' The string is compared with the integer 0 as numbers, so "0.0"
                                ' counts as zero and "-2", being nonzero, is added.
                                If r.Cells("APedir").Value.ToString <> 0 Then
                                    Dim dRow As DataRow = TablaRecurso.NewRow
                                    ' The text values are converted to the column types on
                                    ' assignment, so "12" becomes Int64 12 and "2.5" becomes
                                    ' Double 2.5. A failed conversion goes to the outer Catch.
                                    dRow("idRec") = r.Cells("idRecursoStock").Value.ToString
                                    dRow("idRecurso") = r.Cells("idRecurso2").Value.ToString
                                    dRow("APedir") = r.Cells("APedir").Value.ToString

                                    TablaRecurso.Rows.Add(dRow)
                                Else
                                    MsgBox("Cantidad a pedir debe ser mayor a 0.")
                                End If
                            End If
                        End If


                    Next
                    If (TablaRecurso.Rows.Count > 0) Then
                        ' The same DataTable object is handed over, so clearing it after the
                        ' dialog also empties FCompraSRG.TablaRecurso2.
                        FCompraSRG.TablaRecurso2 = TablaRecurso
                        FCompraSRG.ShowDialog()
                        TablaRecurso.Clear()
                        BuscarStockCritico()

                    Else
                        MsgBox("Cantidad a pedir debe ser mayor a 0.")
                    End If
                Else
                    MsgBox("Debe seleccionar un recurso con cantidad pedir mayor a 0.")
                End If

            Else
                MsgBox("Debe seleccionar registros desde Recursos.")
            End If

        Catch ex As Exception
            MsgBox("Ocurrio un error al solicitar recurso. " & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Removes each checked row through the "quitar" call. On an error the connection is closed and
    ''' the list reloaded, so it matches the removals that already went through.
    ''' </summary>
    Private Sub ButtonEliminarStock_Click(sender As Object, e As EventArgs) Handles ButtonEliminarStock.Click
        Try

            For Each r As DataGridViewRow In DGVStockCritico.Rows
                If Convert.ToBoolean(r.Cells("SelStock").Value) Then
                    actualizarStockCritico(r.Cells("idRecurso2").Value.ToString, "quitar")
                End If
            Next
            BuscarStockCritico()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox("Ocurrio un error al quitar recurso. " & ex.ToString)
            BuscarStockCritico()
        End Try
    End Sub

    Private Sub ButtonExporta_Click(sender As Object, e As EventArgs) Handles ButtonExporta.Click
        Try
            Dim ReportForm As New Reporting(VELTEVIK_Cliente)
            ReportForm.BuscaReporte(VELTEVIK_Empresa, "Imp_StockCritico")
            Dim ArrayParam As New ArrayList
            ' Each report parameter is a three-item list: name, value and False. Adding False to a
            ' List(Of String) stores it as the string "False".
            Dim lista As List(Of String)

            lista = New List(Of String)
            lista.Add("Empresa")
            lista.Add(VELTEVIK_Empresa)
            lista.Add(False)
            ArrayParam.Add(lista)

            lista = New List(Of String)
            lista.Add("Obra")
            lista.Add(VELTEVIK_Obra)
            lista.Add(False)
            ArrayParam.Add(lista)

            lista = New List(Of String)
            lista.Add("IdRec")
            lista.Add(Me.TxtIdRec.Text.Trim)
            lista.Add(False)
            ArrayParam.Add(lista)

            lista = New List(Of String)
            lista.Add("Nombre")
            lista.Add(Me.TxtNombre.Text.Trim)
            lista.Add(False)
            ArrayParam.Add(lista)

            lista = New List(Of String)
            lista.Add("Clase")
            lista.Add(Me.TxtClase.Text.Trim)
            lista.Add(False)
            ArrayParam.Add(lista)

            lista = New List(Of String)
            lista.Add("NombreClase")
            lista.Add(Me.TxtNombreClase.Text.Trim)
            lista.Add(False)
            ArrayParam.Add(lista)

            lista = New List(Of String)
            lista.Add("TipoCosto")
            lista.Add(Me.ComboTipoCosto.Text.Trim)
            lista.Add(False)
            ArrayParam.Add(lista)

            lista = New List(Of String)
            ' The "Desde" parameter takes the usage-type combo. All texts here are trimmed, unlike
            ' the values Buscar sends.
            lista.Add("Desde")
            lista.Add(Me.ComboTipoUso.Text.Trim)
            lista.Add(False)
            ArrayParam.Add(lista)

            ReportForm.CargaParametros(ArrayParam)

            ReportForm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reloads the critical-stock list on demand and keeps its KeyBuscar positioning.
        BuscarStockCritico()
    End Sub

    Private Sub TabRecursos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabRecursos.SelectedIndexChanged
        Try
            ' Switching to the critical-stock tab reloads it, and any error, including a missing
            ' SelectedTab, is ignored.
            If TabRecursos.SelectedTab.Name = "TabStockCritico" Then
                BuscarStockCritico()
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
