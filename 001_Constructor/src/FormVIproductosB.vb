' Searches the product records of the current client and company through a stored procedure and
' shows them in a grid. From the grid it opens modal create, edit and view dialogs, hands a picked
' row back to the caller, prints a report with the same filters and copies settings from another
' company. Exchanges with the other forms go through shared VELTEVIK_ globals: the action and key
' are set before each ShowDialog, and results are read from VELTEVIK_varstr1..4 after it returns.
' Buscar is the hub: it runs at load, on each activation, after Nuevo and after an import, and
' uses KeyBuscar to put the grid back on a given IdRec. Option Compare Text makes the string tests
' on action names and keys case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FormVIproductosB

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load because the dialogs opened here overwrite that global
    ''' with "Nuevo", "Editar", "Ver" or "Seleccionar".
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdRec that Buscar moves the grid to after a reload; empty means no repositioning. Nuevo
    ''' fills it with the code returned by the create dialog, and Editar with the row just opened.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormVIproductosB_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reruns the search each time the form becomes active, including the first show right
        ' after Load, so a list changed inside a modal dialog is reloaded when this form regains
        ' focus.
        Buscar()
    End Sub
    Private Sub FormVIproductosB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormVIproductosB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        ' Must run before Inicia_campos, whose ComboTipoProducto.SelectedIndex = 0 relies on the
        ' blank row this adds.
        Llena_TipoProductos()
        Inicia_campos()
        ' Set after Inicia_campos, which empties TxtIdRec, so a key handed over in
        ' VELTEVIK_LlaveActual6 survives as the first IdRec filter.
        TxtIdRec.Text = VELTEVIK_LlaveActual6
        Inicia_Usuario()
        Buscar()
        ' The "Seleccionar" and default branches both only enable ButtonSeleccionar. Just
        ' "BuscarVer" also hides the create and edit buttons, leaving a browser whose select
        ' action opens the view form.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True
        ElseIf MOD_AccionActual = "BuscarVer" Then
            ButtonSeleccionar.Visible = True
            ButtonSeleccionar.Enabled = True
            ButtonNuevo.Visible = False
            ButtonEditar.Visible = False
        Else
            ButtonSeleccionar.Enabled = True
        End If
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
        If MOD_AccionActual = "BuscarVer" Then
            Editar("Ver")
        Else
            Editar("Seleccionar")
        End If
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "BuscarVer" Then
            Editar("Ver")
        Else
            Editar("Seleccionar")
        End If
    End Sub

    Private Sub Nuevo()
        Dim fmNew As New FormVIProductosE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Producto"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_varstr1 = ""
        fmNew.ShowDialog()
        ' VELTEVIK_varstr1 was emptied before the dialog, so it stays empty if nothing is created, and
        ' Buscar then skips repositioning.
        KeyBuscar = VELTEVIK_varstr1  'devuelve codigo nuevo creado
        Buscar()
    End Sub
    Private Sub Editar(ByVal Param As String)

        ' Acts only when a current cell exists and is selected; with the full-row, single-row
        ' selection set in Inicia_campos, that means one row is chosen. Cells are read by column
        ' name, so the search result must include IdDocumento, IdRec, Nombre, Unidad and
        ' TipoRecursoV.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    Dim EditForm As New FormVIProductosE
                    VELTEVIK_AccionActual = "Editar"

                    VELTEVIK_LlaveActual2 = "Producto"
                    VELTEVIK_LlaveActual = DGVBuscar("IdDocumento", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    ' No Buscar call here: the Activated handler reloads the list once this form
                    ' is active again, and KeyBuscar brings the grid back to the edited row.
                    EditForm.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' Returns the pick through the shared VELTEVIK_varstr1..4 globals. This form is not
                    ' closed here.
                    VELTEVIK_varstr1 = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr3 = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr4 = DGVBuscar("TipoRecursoV", DGVBuscar.CurrentCell.RowIndex).Value
                ElseIf Param = "Ver" Then
                    Dim EditForm As New FormVIProductosV
                    VELTEVIK_AccionActual = "Ver"
                    VELTEVIK_LlaveActual2 = "Producto"
                    VELTEVIK_LlaveActual = DGVBuscar("IdDocumento", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    EditForm.ShowDialog()
                End If
            End If
        End If
    End Sub
    Private Sub Buscar()

        Abre_Coneccion(False)
        Dim param As String = "EXEC TORVEREX_VIMrecursos_Buscar @Cliente,@Empresa,@IdRec,@Nombre,@Clase,@NombreClase,@TipoProducto,@ConStock,@Vigente"

        Dim da As New SqlDataAdapter(param, Conn)
        ' Appending "" turns a Nothing global into an empty string, so AddWithValue always
        ' receives a string.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Each filter sends the control's text unchanged, with an empty box sent as an empty
        ' string; the IIf does not alter the value.
        da.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@TipoProducto", IIf(ComboTipoProducto.Text <> "", ComboTipoProducto.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@ConStock", IIf(ComboConStock.Text <> "", ComboConStock.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Vigente", IIf(ComboVigente.Text <> "", ComboVigente.Text, ""))
        Dim bs As New BindingSource
        Dim dt As New Data.DataTable
        ' If Fill throws, the message is shown and bs is left without a data source, so the grid
        ' below is bound to nothing and shows no rows.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        ' Rebinding the grid to bs lets its Position pick the current row. For example, KeyBuscar
        ' "A12" found at index 7 sets Position 7 and scrolls so row 7 is the first visible; when
        ' Find returns -1, no scrolling is done.
        If KeyBuscar <> "" Then
            Dim key As Integer = bs.Find("IdRec", KeyBuscar)
            bs.Position = key
            DGVBuscar.DataSource = bs
            If key >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = key
            End If
        End If
        ' Editing stays disabled from Inicia_campos until a search has bound the grid.
        ButtonEditar.Enabled = True
    End Sub
    Private Sub Imprimir()

        ' Builds the same listing as a report: the .rpt comes from VELTEVIK_RutaInformes, each
        ' table gets this session's server, database and credentials, and the parameters take the
        ' raw filter texts, so the printout matches the on-screen filters.
        Dim cryRpt As New ReportDocument
        Dim CRForm As New FormInformes
        cryRpt.Load(VELTEVIK_RutaInformes & "\" & "Imp_VIRecursos.rpt")
        cryRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim reporttable As Table
        Dim crConnectionInfo As New ConnectionInfo
        Dim crtableLogoninfo As TableLogOnInfo

        For Each reporttable In cryRpt.Database.Tables
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave
            crtableLogoninfo = reporttable.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            reporttable.ApplyLogOnInfo(crtableLogoninfo)
            reporttable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Qualifies each report table with VELTEVIK_Conn_bdatos and dbo, so it reads from the
            ' database this session is connected to.
            reporttable.Location = VELTEVIK_Conn_bdatos & ".dbo." & reporttable.Name
        Next

        ' These parameter names must match those defined in Imp_VIRecursos.rpt; the product type
        ' combo feeds @TipoRecursosV.
        cryRpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        cryRpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        cryRpt.SetParameterValue("@idrec", TxtIdRec.Text)
        cryRpt.SetParameterValue("@nombre", TxtNombre.Text)
        cryRpt.SetParameterValue("@clase", TxtClase.Text)
        cryRpt.SetParameterValue("@Nombreclase", TxtNombreClase.Text)
        cryRpt.SetParameterValue("@vigente", ComboVigente.Text)
        cryRpt.SetParameterValue("@TipoRecursosV", ComboTipoProducto.Text)
        cryRpt.SetParameterValue("@constock", ComboConStock.Text)
        CRForm.CrystalReportViewer1.ReportSource = cryRpt
        CRForm.ShowDialog()
        ' ShowDialog blocks until the viewer closes, so the report is released only after the user
        ' is done with it.
        cryRpt.Close()
        cryRpt.Dispose()

    End Sub
    Private Sub Inicia_campos()
        ' Runs once, at load; the Items.Add calls below would duplicate the combo entries if it
        ' ran again.
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        ' The class-name filter starts from the stored option DefNombreClase rather than empty.
        TxtNombreClase.Text = Lee_Opciones("DefNombreClase")
        ComboTipoProducto.SelectedIndex = 0
        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0
        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ' Index 1 is "Si", so the first search sends "Si" as @Vigente, while the stock filter
        ' starts blank.
        ComboVigente.SelectedIndex = 1

        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The import panel stays hidden until ButtonImportaOtraEmp shows it.
        PanelEmpresaOrigen.Visible = False

    End Sub
    Private Sub Inicia_Usuario()
        ' Only the create button depends on this check; editing, selecting and printing stay
        ' available.
        If Not Valida_Usuario("M9", 2) Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim fm1 As New FormVIRecclasesEn
        ' Both globals are emptied first, so cancelling the class dialog clears TxtClase and
        ' TxtNombreClase, including the default class name.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        fm1.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1
        TxtNombreClase.Text = VELTEVIK_varstr2
    End Sub

    Private Sub Llena_TipoProductos()
        Dim dt As New DataTable
        dt.Columns.Add("Nombre", GetType(String))
        ' The leading blank row gives the combo a no-filter choice at index 0. Fill appends the
        ' procedure's rows after it and adds any extra returned columns to dt.
        dt.Rows.Add("")
        Dim cmd As String = "EXEC TORVEREX_VIglosas_Buscar @Cliente,@Empresa,46"
        Dim da As New SqlDataAdapter(cmd, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' There is no Try here, so a failing query surfaces as an exception from the Load handler.
        da.Fill(dt)
        ComboTipoProducto.DataSource = dt
        ComboTipoProducto.DisplayMember = "Nombre"
        ComboTipoProducto.ValueMember = "Nombre"
        ComboTipoProducto.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim AyudaForm As New FormAAyuda
        VELTEVIK_LlaveActual = "FormVIproductosB"
        ' Shown modeless, so this form stays usable while help is open.
        AyudaForm.Show()
    End Sub
    Private Sub ButtonImportaOtraEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaOtraEmp.Click
        PanelEmpresaOrigen.Visible = True
    End Sub
    Private Sub btnOtraEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtraEmpresa.Click
        Dim sfm As New FormBEmpresas()
        ' Import stays disabled until a company is picked, and the returned code is cleared
        ' afterwards so later dialogs do not see it.
        btnImportaDesde.Enabled = False
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        sfm.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            TxtEmpresaOrigen.Text = VELTEVIK_varstr1
            btnImportaDesde.Enabled = True
            VELTEVIK_varstr1 = ""
        End If
    End Sub
    Private Sub btnImportaDesde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportaDesde.Click
        ' Procedimiento que traspasa tabla opcione
        If TxtEmpresaOrigen.Text.Trim = "" Then
            MsgBox("Ingrese Empresa Origen")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            ' The source and destination client are both VELTEVIK_Cliente. Only the company differs.
            Dim cmd As SqlCommand = New SqlCommand("TORVEREX_VIOpciones_duplicar_otrEmp", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' The string parameters have size 10, so a longer company code is cut to 10 characters
            ' when sent.
            Dim pclienteOrig As SqlParameter = New SqlParameter("@ClienteOrigen", SqlDbType.VarChar, 10)
            pclienteOrig.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(pclienteOrig)
            Dim pEmpresaOrig As SqlParameter = New SqlParameter("@EmpresaOrigen", SqlDbType.VarChar, 10)
            pEmpresaOrig.Value = TxtEmpresaOrigen.Text
            cmd.Parameters.Add(pEmpresaOrig)
            Dim pClienteDest As SqlParameter = New SqlParameter("@ClienteDestino", SqlDbType.VarChar, 10)
            pClienteDest.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(pClienteDest)
            Dim pEmpresaDest As SqlParameter = New SqlParameter("@EmpresaDestino", SqlDbType.VarChar, 10)
            pEmpresaDest.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(pEmpresaDest)
            Dim pNumero As SqlParameter = New SqlParameter("@Numero", SqlDbType.BigInt)
            pNumero.Value = 3
            cmd.Parameters.Add(pNumero)
            Dim ptipoGlosa As SqlParameter = New SqlParameter("@tipoGlosa", SqlDbType.Int)
            ptipoGlosa.Value = 0
            cmd.Parameters.Add(ptipoGlosa)
            Dim pUso As SqlParameter = New SqlParameter("@Uso", SqlDbType.VarChar, 50)
            pUso.Value = ""
            cmd.Parameters.Add(pUso)
            Dim RetVal As SqlParameter = cmd.Parameters.Add("RetVal", SqlDbType.Int)
            RetVal.Direction = ParameterDirection.ReturnValue
            ' The return value is filled only after the reader is closed, which is why it is
            ' closed before RetVal is read. A value of 1 means rows were copied; anything else is
            ' reported as already imported.
            cmd.ExecuteReader().Close()
            Cierra_Coneccion()
            Dim iRetVal As Integer = RetVal.Value
            If iRetVal = 1 Then
                MsgBox("Datos importados.")
            Else
                MsgBox("Datos ya existen importados.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try
        ' Whether the call succeeds or fails, the field is cleared, the panel is hidden and the
        ' grid is reloaded.
        TxtEmpresaOrigen.Clear()
        PanelEmpresaOrigen.Visible = False
        Buscar()
    End Sub
    Private Sub ButtonSalirImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirImporta.Click
        ' Hides the panel but keeps TxtEmpresaOrigen and the enabled state of btnImportaDesde, so
        ' reopening it shows the last pick.
        PanelEmpresaOrigen.Visible = False
    End Sub
End Class
