' Searches stored items by code, name, group and validity and shows each item's budgets, either
' for editing or for returning one item and budget to the caller. Buscar fills the item grid from
' a stored procedure, a double-click on an item loads its budgets into the second grid, and
' clicking a budget row enables Editar and Seleccionar. Other forms get their input and return
' their results through shared VELTEVIK_ fields, so those fields are set before each dialog opens
' and read after it closes. After an edit dialog closes, the Activated event runs Buscar again,
' and KeyBuscar scrolls the grid back to the edited item. Option Compare Text makes string
' comparisons here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormBPartidas
    ''' <summary>
    ''' Holds the mode fixed at load time, which decides whether the Select button shows and what a
    ''' double-click on a budget does.
    ''' </summary>
    Public MOD_AccionActual As String
    Public wpartida As String
    ''' <summary>
    ''' Holds the item code Buscar scrolls to. Editar1 sets it before opening the edit dialog, so
    ''' the search that runs on reactivation lands on the same item.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Set in the catch blocks of Buscar and Buscar_Versiones, and cleared by the next activation.
    ''' </summary>
    Private MOD_OmitirActivado As Boolean
    ''' <summary>
    ''' Starts at -1 so the first current row, row 0, counts as a change.
    ''' </summary>
    Private MOD_FilaPartida As Integer = -1

    Private Sub FormBPartidas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The activation that follows closing an error box does not search again.
        If MOD_OmitirActivado Then
            ' Reset so that only the one activation is skipped.
            MOD_OmitirActivado = False
            Exit Sub
        End If
        Buscar()
    End Sub

    Private Sub FormBPartidas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormBPartidas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The mode is copied at load because Nuevo, Editar1 and the group help overwrite the
        ' shared VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        ' An opener can pass a code in VELTEVIK_LlaveActual to prefilter the search.
        wpartida = VELTEVIK_LlaveActual

        ' Inicia_campos reads MOD_AccionActual and wpartida, so it must run after they are
        ' assigned.
        Call Inicia_campos()
        Call Inicia_Usuario()

        Call Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call Editar1("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Call Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Call Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Call Editar1("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Loads the budgets of the item whose cell is selected; a cell that is current but not
        ' selected does nothing.
        Call Editar("Versiones")
    End Sub

    Private Sub DGVBuscar_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.CurrentCellChanged
        ' A different item row empties the budgets grid, which showed another item's budgets.
        If DGVBuscar.CurrentCellAddress.Y <> MOD_FilaPartida Then
            MOD_FilaPartida = DGVBuscar.CurrentCellAddress.Y
            DGVBuscar1.DataSource = Nothing
            ' These stay off until DGVBuscar1_Click, so no action can run against an empty budgets
            ' grid.
            ButtonEditar.Enabled = False
            ButtonSeleccionar.Enabled = False
        End If
    End Sub

    Private Sub DGVBuscar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar1.Click
        ButtonEditar.Enabled = True
        ButtonSeleccionar.Enabled = True
    End Sub

    Private Sub DGVBuscar1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar1.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Call Editar1("Seleccionar")
        Else
            Call Editar1("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Dialog state goes through the shared VELTEVIK_ fields, so they are set before ShowDialog.
    ''' </summary>
    Private Sub Nuevo()
        Dim Nueva_E = New FormEPartidas
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = 0
        Nueva_E.ShowDialog()
    End Sub

    Private Sub Editar(ByVal Param As String)
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Versiones" Then
                    Call Buscar_Versiones(DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value)
                End If
            End If
        End If
    End Sub

    Private Sub Editar1(ByVal Param As String)
        ' Created on every call but shown only on the Editar path.
        Dim Nueva_E = New FormEPartidas

        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar1.Item("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                    ' When the modal dialog closes, this form reactivates and Buscar refreshes
                    ' both grids.
                    Nueva_E.ShowDialog()
                Else

                    If Param = "Seleccionar" Then
                        ' Returns the chosen item and budget through the shared VELTEVIK_var fields,
                        ' then closes.
                        VELTEVIK_varstr1 = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum1 = DGVBuscar1.Item("PUnitario", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum2 = DGVBuscar1.Item("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum3 = DGVBuscar1.Item("NroPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr4 = DGVBuscar1.Item("NombrePpto", DGVBuscar1.CurrentCell.RowIndex).Value
                        ' The opener reads the VELTEVIK_var fields after this form closes.
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub


    Private Sub Buscar()
        Call Abre_Coneccion(False)
        ' The seven parameter names are joined in the order the procedure takes them, and each is
        ' bound by name below.
        Dim MySQL As String = "exec TORVEREX_mpartidas_buscar @Cliente,@Empresa"
        MySQL = MySQL & ",@Partida"
        MySQL = MySQL & ",@Nombre"
        MySQL = MySQL & ",@Grupo"
        MySQL = MySQL & ",@NombreGrupo"
        MySQL = MySQL & ",@Vigente"

        Dim Fill_DataAdapter As New SqlDataAdapter(MySQL, Conn)
        Fill_DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Fill_DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Both branches of IIf give the same text, so a blank box sends an empty string.
        Fill_DataAdapter.SelectCommand.Parameters.AddWithValue("@Partida", IIf(Me.TxtPartida.Text <> "", Me.TxtPartida.Text, ""))
        Fill_DataAdapter.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(Me.TxtNombre.Text <> "", Me.TxtNombre.Text, ""))
        Fill_DataAdapter.SelectCommand.Parameters.AddWithValue("@Grupo", IIf(Me.TxtGrupo.Text <> "", Me.TxtGrupo.Text, ""))
        Fill_DataAdapter.SelectCommand.Parameters.AddWithValue("@NombreGrupo", IIf(Me.TxtNombreGrupo.Text <> "", Me.TxtNombreGrupo.Text, ""))
        Fill_DataAdapter.SelectCommand.Parameters.AddWithValue("@Vigente", IIf(Me.ComboVigente.Text <> "", Me.ComboVigente.Text, ""))
        Dim Fill_BindingSource As New BindingSource

        Dim Fill_Table As New System.Data.DataTable

        Try
            ' If this fails, the table stays empty and the grid is bound to no rows.
            Fill_DataAdapter.Fill(Fill_Table)
            Fill_BindingSource.DataSource = Fill_Table
        Catch ex As Exception
            MOD_OmitirActivado = True
            MsgBox(ex.ToString)
        End Try

        ' The adapter has already copied the rows into Fill_Table, so the connection closes before
        ' binding.
        Call Cierra_Coneccion()

        DGVBuscar.DataSource = Fill_BindingSource.DataSource
        DGVBuscar.Refresh()

        ' Example: with KeyBuscar "A10" on the fifth row, Find returns 4, row 4 becomes current
        ' and scrolls to the top. A missing code returns -1 and no scroll happens.
        If KeyBuscar <> "" Then
            Dim wrowindex As Integer
            wrowindex = Fill_BindingSource.Find("Partida", KeyBuscar)
            Fill_BindingSource.Position = wrowindex
            ' Binding the BindingSource itself, not only its table, lets its Position set the
            ' grid's current row.
            DGVBuscar.DataSource = Fill_BindingSource
            If wrowindex >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = wrowindex
            End If
        End If

        ' Passing an empty code refreshes the budgets grid with no item chosen.
        Call Buscar_Versiones("")

        ' The budgets grid was just reloaded, so no budget row is chosen yet.
        ButtonEditar.Enabled = False
        ButtonSeleccionar.Enabled = False
    End Sub

    Private Sub Buscar_Versiones(ByVal wpartida As String)
        Call Abre_Coneccion(False)

        Dim MySQL As String = "exec TORVEREX_mpartidas_buscarVersiones @Cliente,@Empresa,@Partida"

        Dim BD_DataSet As New DataSet
        Dim BD_DataAdapter As New SqlDataAdapter(MySQL, Conn)
        BD_DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        BD_DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' If() turns a Nothing code into an empty string.
        BD_DataAdapter.SelectCommand.Parameters.AddWithValue("@Partida", If(wpartida, ""))

        Try
            ' The table name given here is the one looked up when binding below.
            BD_DataAdapter.Fill(BD_DataSet, "Partidas")
        Catch ex As Exception
            MOD_OmitirActivado = True
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()

        ' After a failed fill the named table does not exist, so the lookup yields Nothing and the
        ' grid is emptied.
        DGVBuscar1.DataSource = BD_DataSet.Tables("Partidas")
        DGVBuscar1.Refresh()

    End Sub
    Private Sub Imprimir()
        Dim MyReporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim MyInfo = New CrystalDecisions.Shared.ConnectionInfo
        Dim MyTablas As CrystalDecisions.CrystalReports.Engine.Table
        Dim MyTablasLogInfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim MyInformes = New FormInformes

        MyReporte.Load(VELTEVIK_RutaInformes & "\Lis_Partidas.rpt")
        MyReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' Each report table gets the same log-on, and its location is set to database.dbo.table,
        ' so the report reads from the configured database.
        For Each MyTablas In MyReporte.Database.Tables
            With MyInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With

            MyTablasLogInfo = MyTablas.LogOnInfo
            MyTablasLogInfo.ConnectionInfo = MyInfo
            MyTablas.ApplyLogOnInfo(MyTablasLogInfo)

            MyTablas.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            MyTablas.Location = VELTEVIK_Conn_bdatos & ".dbo." & MyTablas.Name
        Next

        ' The report gets the same filter values as the on-screen search, plus a sort on Partida.
        MyReporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        MyReporte.SetParameterValue("@empresa", VELTEVIK_Empresa)

        MyReporte.SetParameterValue("@partida", TxtPartida.Text)
        MyReporte.SetParameterValue("@nombre", TxtNombre.Text)
        MyReporte.SetParameterValue("@grupo", TxtGrupo.Text)
        MyReporte.SetParameterValue("@nombregrupo", TxtNombreGrupo.Text)
        MyReporte.SetParameterValue("@Vigente", ComboVigente.Text)
        MyReporte.SetParameterValue("@orden", "Partida")

        MyInformes.CrystalReportViewer1.ReportSource = MyReporte
        ' The viewer is modal, so the report is disposed only after the user closes it.
        MyInformes.ShowDialog()
        MyInformes.Dispose()
        MyReporte.Close()
        MyReporte.Dispose()
    End Sub

    Private Sub Inicia_campos()
        Me.TxtPartida.Text = wpartida
        ' Name filters start from stored option values, not blank.
        Me.TxtNombre.Text = Lee_Opciones("DefNombrePartida")
        Me.TxtGrupo.Text = ""
        Me.TxtNombreGrupo.Text = Lee_Opciones("DefNombreGrupo")

        Me.ComboVigente.Items.Clear()
        ' Index 0 is the empty choice, so the first search sends an empty Vigente value.
        Me.ComboVigente.Items.Add("")
        Me.ComboVigente.Items.Add("Si")
        Me.ComboVigente.Items.Add("No")
        Me.ComboVigente.SelectedIndex = 0

        Me.ButtonEditar.Enabled = False

        ' Single full-row selection makes CurrentCell.RowIndex identify exactly one item or
        ' budget.
        Me.DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVBuscar.MultiSelect = False
        Me.DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVBuscar1.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            Me.ButtonSeleccionar.Visible = True
        Else
            Me.ButtonSeleccionar.Visible = False
        End If

    End Sub

    Private Sub Inicia_Usuario()
        ' Without the "C2" level-2 check, the user can search but not create items.
        If Not Valida_Usuario("C2", 2) Then
            Me.ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyudaGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaGrupo.Click
        Dim mygrupos = New FormEPartidasGrupo
        ' Clearing these first means that closing the group dialog without choosing writes an
        ' empty group into TxtGrupo.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' Overwrites the shared mode. This form copied its own mode at load, so its own mode stays
        ' the same.
        VELTEVIK_AccionActual = "Seleccionar"
        mygrupos.ShowDialog()
        Me.TxtGrupo.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim MyAyuda = New FormAAyuda
        ' Passes the form's name as the help key; the help window opens modeless.
        VELTEVIK_LlaveActual = "FormBPartidas"
        MyAyuda.Show()
    End Sub

End Class
