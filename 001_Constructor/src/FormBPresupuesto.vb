' Browses budgets and the folders that hold them for the current client and company, filling
' DGVBuscar from a stored-procedure search in which rows whose IdPpto is "0" are folders.
' Navigation state lives in xCarpeta, the folder passed as the search filter, and in three text
' boxes that record the open path: TxtCodCarpeta joins the folder codes, TxtLargoCarpeta holds one
' "-length" per level, and TxtNombreCarpetaVista shows the names. Buscar runs again after
' navigating, creating, editing, moving or deleting. Each run rebinds the grid, refills the
' move-to combo and shades the folder rows. Budgets are opened, created or handed back to the
' caller through shared VELTEVIK_ variables, which are set before FormEPresupuesto opens or before
' this form closes. Option Compare Text makes every string comparison here case-insensitive,
' including the panel-title and "Carpeta Raíz" checks.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBPresupuesto
    ''' <summary>
    ''' Copy of the shared action taken at load. It decides which buttons Inicia_campos shows and
    ''' how a double-click or Editar behaves ("Seleccionar", "SeleccionarParaCot" or anything else).
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Budget id that Buscar moves the grid position to after each reload. Editar sets it, and only
    ''' Load resets it to 0, so later searches keep returning to the last edited budget.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Folder code that Buscar positions on after reloading. A double-click sets it, and nothing
    ''' here clears it after Load.
    ''' </summary>
    Public CarpetaBuscar As String
    Public xCarpeta As String
    Public xNombCarpeta As String
    ''' <summary>
    ''' The folder currently being viewed. After creating or editing a folder, xCarpeta is restored
    ''' from this field, because BtnEditCarpeta_Click points xCarpeta at the folder being renamed.
    ''' </summary>
    Public xCarpetaRenombr As String
    Public sCategoria As String
    ''' <summary>
    ''' Budget picked by a single click, used by BtnMover_Click. ButtonBuscar_Click resets it to 0.
    ''' </summary>
    Public xPresupuesto As Integer
    Public XBuscadesde As String

    Private Sub FormBPresupuesto_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormBPresupuesto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBPresupuesto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MOD_AccionActual must be copied before Inicia_campos, because that method reads it to
        ' choose between select mode and folder-management mode.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        CarpetaBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        XBuscadesde = 2
        ' Starts at the root folder, with empty path boxes and "Carpeta Raíz" as the visible path.
        LimpiarCarpeta()
        Dim Txt_Desde As String
        Dim Txt_Hasta As String
        ' This replaces the 01/01/2000 to VELTEVIK_Fecha defaults set in Inicia_campos.
        Txt_Desde = Fechas_Retornar_Desde()
        DTPDesde.Text = Txt_Desde.ToString
        Txt_Hasta = Fechas_Retornar_Hasta()
        DTPHasta.Text = Txt_Hasta.ToString
        ' The first search uses the default filters, including Vigente "Si" chosen in
        ' Inicia_campos.
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        XBuscadesde = 2
        ' A fresh search forgets the budget chosen for moving and returns to the root before
        ' querying.
        xPresupuesto = 0
        LimpiarCarpeta()
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.Click
        If DGVBuscar.Rows.Count = 0 Then Exit Sub
        ' The grid values are converted to VerificaBotones' Integer and String parameters, and
        ' that method enables the buttons that fit a budget, a folder or the root row.
        VerificaBotones(DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value, DGVBuscar("Carpeta", DGVBuscar.CurrentCell.RowIndex).Value, DGVBuscar("NombrePpto", DGVBuscar.CurrentCell.RowIndex).Value)
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If DGVBuscar.Rows.Count = 0 Then Exit Sub
        ' These assignments run before the row type is known. A budget row therefore also updates
        ' xCarpeta and CarpetaBuscar from its own Carpeta column.
        xCarpeta = DGVBuscar("Carpeta", DGVBuscar.CurrentCell.RowIndex).Value
        xCarpetaRenombr = xCarpeta
        xNombCarpeta = DGVBuscar("NombrePpto", DGVBuscar.CurrentCell.RowIndex).Value
        xPresupuesto = DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value
        CarpetaBuscar = DGVBuscar("Carpeta", DGVBuscar.CurrentCell.RowIndex).Value

        'Debo saber si abre un presupuesto o navego por las carpetas
        If Val(DGVBuscar("NroPpto", DGVBuscar.CurrentCell.RowIndex).Value) > 0 Then
            ' In "SeleccionarParaCot" mode the "Editar" call takes Editar's select-for-quotation
            ' branch, which closes this form.
            If MOD_AccionActual = "Seleccionar" Then Editar("Seleccionar") Else Editar("Editar") 'El DobleClic Abre el ppto o lo selecciona
            XBuscadesde = 2
            Buscar()
        ElseIf DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value = "0" And DGVBuscar("Carpeta", DGVBuscar.CurrentCell.RowIndex).Value = "" Then 'Carpeta Raiz
            ' Re-lists the root contents. The path boxes are left unchanged here.
            VELTEVIK_LlaveActual2 = xCarpeta
            CboCarpeta.Enabled = False
            BtnMover.Enabled = False
            BtnElimCarpeta.Enabled = False
            BtnEditCarpeta.Enabled = False
            XBuscadesde = 2
            Buscar()

        Else 'Carpeta
            VELTEVIK_LlaveActual2 = xCarpeta
            ' Must run before Buscar, because llenacajacarpeta reads the folder name from the
            ' current row of the grid that Buscar is about to replace.
            llenacajacarpeta()
            CboCarpeta.Enabled = False
            Llena_ComboCarpeta()
            BtnMover.Enabled = False
            BtnElimCarpeta.Enabled = True
            BtnEditCarpeta.Enabled = True
            XBuscadesde = 2
            Buscar()
            ' After descending, an empty folder leaves nothing to edit or delete, so both folder
            ' buttons follow the row count.
            If DGVBuscar.Rows.Count = 0 Then
                BtnEditCarpeta.Enabled = False
                BtnElimCarpeta.Enabled = False
            Else
                BtnEditCarpeta.Enabled = True
                BtnElimCarpeta.Enabled = True
            End If

        End If
    End Sub
    Private Sub Nuevo()
        Dim oEditar As New FormEPresupuesto
        ' LlaveActual 0 tells the editor there is no existing budget. LlaveActual2 gives it the
        ' current folder, so the new budget goes into the folder being viewed or the last folder
        ' single-clicked.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = xCarpeta
        oEditar.ShowDialog()
        XBuscadesde = 2
        ' The editor is modal, so this refresh runs only after it closes.
        Buscar()
    End Sub
    Private Sub Editar(ByVal Param As String)
        Dim oEditar As New FormEPresupuesto
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' Nothing happens unless a cell is both current and selected. With FullRowSelect, that
            ' means a selected row.
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" And MOD_AccionActual = "SeleccionarParaCot" Then
                    ' Each branch is gated by Valida_UsuarioObra on the row's budget id. When it
                    ' returns False, nothing is opened, selected or refreshed.
                    If Valida_UsuarioObra(DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value) Then
                        VELTEVIK_AccionActual = "SeleccionarParaCot"
                        VELTEVIK_LlaveActual = DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value
                        KeyBuscar = DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = xCarpeta
                        oEditar.ShowDialog()
                        ' In this mode the editor is the end of the flow, so the browser closes as
                        ' soon as the modal editor returns.
                        Me.Close()
                    End If
                ElseIf Param = "Editar" Then
                    If Valida_UsuarioObra(DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value) Then
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value
                        ' KeyBuscar makes the following Buscar reposition and scroll to the edited
                        ' budget.
                        KeyBuscar = DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = xCarpeta
                        oEditar.ShowDialog()
                        Buscar()
                    End If
                ElseIf Param = "Seleccionar" Then
                    If Valida_UsuarioObra(DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value) Then
                        ' The picked budget goes back to the caller only through these shared VELTEVIK_
                        ' variables. The caller reads them after this form closes.
                        VELTEVIK_varnum1 = DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum2 = DGVBuscar("NroPpto", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr1 = DGVBuscar("NombrePpto", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr2 = DGVBuscar("ReparteNeto", DGVBuscar.CurrentCell.RowIndex).Value
                        ' Closing here hands control back to whoever opened this form modally with
                        ' "Seleccionar".
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub Buscar()
        Dim Consulta_sql As String
        Dim Bs As New BindingSource
        Dim Da As SqlDataAdapter
        Dim Dt As New DataTable
        ' The search uses the shared Conn between Abre_Coneccion and Cierra_Coneccion, and the
        ' values are bound as parameters instead of being joined into the exec text.
        Abre_Coneccion(False)

        Consulta_sql = "exec TORVEREX_obrapresup_buscar @Cliente,@Empresa" _
                     & ",@NombrePpto,@Desde,@Hasta,@EstadoPresup,@Vigente,@NombreClte" _
                     & ",@Usuario,@Carpeta,@Buscadesde"

        Da = New SqlDataAdapter(Consulta_sql, Conn)
        With Da.SelectCommand.Parameters
            .AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            .AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            .AddWithValue("@NombrePpto", IIf(TxtNombrePpto.Text <> "", TxtNombrePpto.Text, ""))
            ' CStr of a DateTime is never empty, so the dates always go as text in the current
            ' culture's short date format.
            .AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
            .AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
            .AddWithValue("@EstadoPresup", IIf(TxtEstadoPresup.Text <> "", TxtEstadoPresup.Text, ""))
            .AddWithValue("@Vigente", IIf(ComboVigente.Text <> "", ComboVigente.Text, ""))
            .AddWithValue("@NombreClte", IIf(TxtCliente.Text <> "", TxtCliente.Text, ""))
            .AddWithValue("@Usuario", "" & VELTEVIK_Usuario)
            .AddWithValue("@Carpeta", IIf(xCarpeta <> "", xCarpeta, ""))
            .AddWithValue("@Buscadesde", IIf(XBuscadesde <> "", XBuscadesde, ""))
        End With
        Try
            ' A failed query shows the full exception text and leaves Dt empty. The grid is then
            ' bound to an empty table and the rest of the method still runs.
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        ' The grid is first bound to the raw table. It is rebound to the BindingSource only when a
        ' position has to be restored, so that Bs.Position moves the grid's current row.
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when the id is not in the new results, and then the scroll is
            ' skipped. For example, a budget moved out of the listed folder is not found.
            Dim Id As Integer = Bs.Find("IdPpto", KeyBuscar)
            Bs.Position = Id
            DGVBuscar.DataSource = Bs
            If Id >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = Id
        End If
        ' Runs after the KeyBuscar block, so when both are set the folder position is the one that
        ' stays.
        If CarpetaBuscar <> "" Then
            Dim CodCarpeta As Integer = Bs.Find("Carpeta", CarpetaBuscar)
            Bs.Position = CodCarpeta
            DGVBuscar.DataSource = Bs
            If CodCarpeta >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = CodCarpeta
        End If

        ' Relies on SqlDataAdapter.Fill opening and closing Conn by itself, because
        ' Cierra_Coneccion has already run above.
        Llena_ComboCarpeta()
        ButtonEditar.Enabled = True
        aplicarcolor()
    End Sub

    ''' <summary>
    ''' Shades every folder row and the root row (IdPpto "0") so they stand apart from budgets. It
    ''' has to run after each rebind, because rebinding drops row styles.
    ''' </summary>
    Private Sub aplicarcolor()
        If DGVBuscar.RowCount > 0 Then
            For Each row As DataGridViewRow In DGVBuscar.Rows
                If row.Cells("idPpto").Value.ToString = "0" Then
                    row.DefaultCellStyle.BackColor = Color.WhiteSmoke
                End If
            Next
        End If
    End Sub
    Private Sub Imprimir()
        Dim Cr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Formu As New FormInformes
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim Conex As CrystalDecisions.Shared.ConnectionInfo
        Dim Campos As CrystalDecisions.Shared.TableLogOnInfo

        ' The report takes its data straight from the database. The grid is not used, so the
        ' report sees the same filters except client name and folder.
        Cr.Load(VELTEVIK_RutaInformes & "\Lis_Presupuestos.rpt")
        Cr.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Conex = New CrystalDecisions.Shared.ConnectionInfo
        ' Every table in the report is pointed at the configured server, with VELTEVIK_Conn_ftp
        ' used as the server name. Its location is rewritten as database.dbo.table, so the report
        ' runs against the current database.
        For Each Tabla In Cr.Database.Tables
            Conex.ServerName = VELTEVIK_Conn_ftp
            Conex.DatabaseName = VELTEVIK_Conn_bdatos
            Conex.UserID = VELTEVIK_Conn_usuario
            Conex.Password = VELTEVIK_Conn_clave

            Campos = Tabla.LogOnInfo
            Campos.ConnectionInfo = Conex
            Tabla.ApplyLogOnInfo(Campos)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next
        ' Parameter names must match those defined in Lis_Presupuestos.rpt.
        Cr.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Cr.SetParameterValue("@empresa", VELTEVIK_Empresa)
        Cr.SetParameterValue("@nombrePpto", TxtNombrePpto.Text)
        Cr.SetParameterValue("@estadopresup", TxtEstadoPresup.Text)
        Cr.SetParameterValue("@desde", CStr(DTPDesde.Value))
        Cr.SetParameterValue("@hasta", CStr(DTPHasta.Value))
        Cr.SetParameterValue("@Vigente", Me.ComboVigente.Text)

        Formu.CrystalReportViewer1.ReportSource = Cr
        Formu.ShowDialog()
    End Sub
    Private Sub Inicia_campos()
        TxtNombreCarpetaVista.Text = ""
        TxtCodCarpeta.Text = ""
        TxtNombrePpto.Text = ""
        TxtCliente.Text = ""
        TxtEstadoPresup.Text = ""
        ' These defaults are replaced at load by the Fechas_Retornar_ values, but this method
        ' still sets them first.
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha
        With ComboVigente
            .Items.Clear()
            .Items.Add("")
            .Items.Add("Si")
            .Items.Add("No")
            ' Index 1 is "Si", so searches start limited to valid budgets. The empty first item
            ' lets the user drop that filter.
            .SelectedIndex = 1
        End With
        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Select mode hides all folder management and shows only the Select button. Every other
        ' mode shows the folder tools.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
            BtnCCarpeta.Visible = False
            BtnElimCarpeta.Visible = False
            BtnEditCarpeta.Visible = False
            BtnMover.Visible = False
            CboCarpeta.Visible = False
        Else
            ButtonSeleccionar.Visible = False
            BtnCCarpeta.Visible = True
            BtnElimCarpeta.Visible = True
            BtnEditCarpeta.Visible = True
            BtnMover.Visible = True
            CboCarpeta.Visible = True
        End If
    End Sub
    Private Sub Inicia_Usuario()
        ' Without the permission checked by Valida_Usuario, the user cannot create budgets from
        ' this form.
        If Not Valida_Usuario("C1", 2) Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim oAyuda As New FormAAyuda
        ' The help form reads the form name from the shared key. It is shown modelessly, so this
        ' form stays usable.
        VELTEVIK_LlaveActual = "FormBPresupuesto"
        oAyuda.Show()
    End Sub

    Private Sub BtnCCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCCarpeta.Click
        If DGVBuscar.Rows.Count > 0 Then
            ' When a budget row is current, the folder edit and delete buttons are switched off
            ' before the panel opens.
            If DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value <> "0" Then
                BtnElimCarpeta.Enabled = False
                BtnEditCarpeta.Enabled = False
            End If
        End If
        PanelCreaCarpeta.Visible = True
        ' The category is decided from the visible path: "0" at the root, "1" inside any folder.
        sCategoria = IIf(TxtNombreCarpetaVista.Text = "Carpeta Raíz" Or TxtNombreCarpetaVista.Text = "", 0, 1)
        LblTitulo.Text = ""
        ' BtnCreaCarp_Click compares against this exact title to choose between creating and
        ' renaming, so both texts must stay in step.
        LblTitulo.Text = LblTitulo.Text & "Crear nueva Carpeta"
        TxtNombreCarp.Focus()
    End Sub

    Private Sub ButtonSalirCreaCarp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirCreaCarp.Click
        PanelCreaCarpeta.Visible = False
        TxtNombreCarp.Text = ""
        ChkCarpOculta.Checked = False
    End Sub

    Private Sub BtnCreaCarp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreaCarp.Click
        ' Any other title, namely "Editar Carpeta", means the panel was opened to rename the
        ' folder in xCarpeta.
        If LblTitulo.Text = "Crear nueva Carpeta" Then
            Grabar()
            MessageBox.Show("Carpeta creada", "Crear carpeta", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Edit_Carpeta()
            MessageBox.Show("La Carpeta fue modificada", "Editar carpeta", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        TxtNombreCarp.Text = ""
        ChkCarpOculta.Checked = False
        PanelCreaCarpeta.Visible = False
        XBuscadesde = 2
        If TxtNombreCarpetaVista.Text = "Carpeta Raíz" Or TxtNombreCarpetaVista.Text = "" Then
            xCarpeta = ""
            xNombCarpeta = ""
        End If
        ' Restores the folder being viewed, because an edit had pointed xCarpeta at the renamed
        ' folder. Assigning before this line has no lasting effect.
        xCarpeta = xCarpetaRenombr
        Buscar()
    End Sub
    Private Sub Grabar()
        Abre_Coneccion(False)
        Dim MiComando As SqlCommand
        ' Creates a folder under xCarpeta (or at the root when xCarpeta is ""), with the typed
        ' name, the category and the hidden flag.
        MiComando = New SqlCommand("TORVEREX_ObraPresupCarp_Grabar", Conn)
        MiComando.CommandType = CommandType.StoredProcedure

        Dim MiParam01 As New SqlParameter("@cliente", SqlDbType.VarChar, 20)
        MiParam01.Value = VELTEVIK_Cliente
        MiComando.Parameters.Add(MiParam01)

        Dim MiParam02 As New SqlParameter("@empresa", SqlDbType.VarChar, 20)
        MiParam02.Value = VELTEVIK_Empresa
        MiComando.Parameters.Add(MiParam02)

        Dim MiParam03 As New SqlParameter("@Nombre", SqlDbType.VarChar, 50)
        MiParam03.Value = TxtNombreCarp.Text
        MiComando.Parameters.Add(MiParam03)

        Dim MiParam04 As New SqlParameter("@AplicaEn", SqlDbType.Int)
        ' AplicaEn is fixed at 1 for every folder created here.
        MiParam04.Value = 1
        MiComando.Parameters.Add(MiParam04)

        Dim MiParam05 As New SqlParameter("@Categoria", SqlDbType.VarChar, 1)
        MiParam05.Value = sCategoria
        MiComando.Parameters.Add(MiParam05)

        Dim MiParam06 As New SqlParameter("@CarpetaRaiz", SqlDbType.VarChar, 20)
        MiParam06.Value = xCarpeta
        MiComando.Parameters.Add(MiParam06)

        Dim MiParam07 As New SqlParameter("@Oculta", SqlDbType.VarChar, 2)
        ' The hidden flag is stored as "Si" or "".
        MiParam07.Value = IIf(ChkCarpOculta.Checked, "Si", "")
        MiComando.Parameters.Add(MiParam07)

        Dim DR As SqlDataReader
        DR = MiComando.ExecuteReader()
        Cierra_Coneccion()
    End Sub
    Private Sub Edit_Carpeta()
        Abre_Coneccion(False)
        Dim MiComando As SqlCommand
        ' Renames the folder whose code is in xCarpeta and sets its hidden flag. The checkbox is
        ' not loaded from the folder, so the flag sent is whatever is ticked in the panel now.
        MiComando = New SqlCommand("TORVEREX_ObraPresupCarp_ModificaCarpeta", Conn)
        MiComando.CommandType = CommandType.StoredProcedure

        Dim MiParam01 As New SqlParameter("@cliente", SqlDbType.VarChar, 20)
        MiParam01.Value = VELTEVIK_Cliente
        MiComando.Parameters.Add(MiParam01)

        Dim MiParam02 As New SqlParameter("@empresa", SqlDbType.VarChar, 20)
        MiParam02.Value = VELTEVIK_Empresa
        MiComando.Parameters.Add(MiParam02)

        Dim MiParam03 As New SqlParameter("@CodigoCarpeta", SqlDbType.VarChar, 20)
        MiParam03.Value = xCarpeta
        MiComando.Parameters.Add(MiParam03)

        Dim MiParam04 As New SqlParameter("@Nombre", SqlDbType.VarChar, 50)
        MiParam04.Value = TxtNombreCarp.Text
        MiComando.Parameters.Add(MiParam04)

        Dim MiParam05 As New SqlParameter("@Oculta", SqlDbType.VarChar, 2)
        MiParam05.Value = IIf(ChkCarpOculta.Checked, "Si", "")
        MiComando.Parameters.Add(MiParam05)

        Dim DR As SqlDataReader
        DR = MiComando.ExecuteReader()
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_ComboCarpeta()
        Dim Consulta_sql As String
        Dim MiDataset As New DataSet
        Dim MiAdaptador As SqlDataAdapter

        Consulta_sql = "exec TORVEREX_ObraPresupCarp_Buscar @Cliente,@Empresa"
        MiAdaptador = New SqlDataAdapter(Consulta_sql, Conn)
        MiAdaptador.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        MiAdaptador.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        MiAdaptador.Fill(MiDataset, "Carpetas")

        ' Lists every folder for the client and company as a move target. The user sees
        ' NombreMostrar and the value is the folder code.
        CboCarpeta.DataSource = MiDataset.Tables("Carpetas")
        CboCarpeta.DisplayMember = "NombreMostrar"
        CboCarpeta.ValueMember = "Carpeta"
        ' Clearing the text leaves no folder preselected, which is what BtnMover_Click tests
        ' before moving anything.
        CboCarpeta.Text = ""
    End Sub

    Private Sub BtnMover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMover.Click
        If CboCarpeta.Text <> "" Then
            ' Moves the budget remembered from the last single click on a budget row into the
            ' chosen folder's code. The list is refreshed even when no folder was chosen.
            Mover(xPresupuesto, CboCarpeta.SelectedValue)
            MessageBox.Show("El Presupuesto se movió a la carpeta " & CboCarpeta.Text, "Mover a", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Debe selecionar una carpeta", "Mover a", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        XBuscadesde = 2
        Buscar()
    End Sub
    Private Sub Mover(ByVal Presupuesto As Integer, ByVal Carpeta As String)
        Abre_Coneccion(False)
        Dim MiComando As SqlCommand
        MiComando = New SqlCommand("TORVEREX_ObraPresupCarp_GrabaPptoCarpeta", Conn)
        MiComando.CommandType = CommandType.StoredProcedure

        Dim MiParam01 As New SqlParameter("@cliente", SqlDbType.VarChar, 20)
        MiParam01.Value = VELTEVIK_Cliente
        MiComando.Parameters.Add(MiParam01)

        Dim MiParam02 As New SqlParameter("@empresa", SqlDbType.VarChar, 20)
        MiParam02.Value = VELTEVIK_Empresa
        MiComando.Parameters.Add(MiParam02)

        ' The budget id is sent as BigInt, although it comes in as an Integer.
        Dim MiParam03 As New SqlParameter("@IdPpto", SqlDbType.BigInt)
        MiParam03.Value = Presupuesto
        MiComando.Parameters.Add(MiParam03)

        Dim MiParam04 As New SqlParameter("@Carpeta", SqlDbType.VarChar, 20)
        MiParam04.Value = Carpeta
        MiComando.Parameters.Add(MiParam04)

        Dim DR As SqlDataReader
        DR = MiComando.ExecuteReader()
        Cierra_Coneccion()
    End Sub
    Private Sub EliminaCarpeta(ByVal Carpeta As String)
        Abre_Coneccion(False)
        Dim MiComando As New SqlCommand
        Dim DR As SqlDataReader
        ' ValidaEliminar returns rows when the folder still holds budgets, and any row at all
        ' blocks the delete.
        MiComando.CommandText = "exec TORVEREX_ObraPresupCarp_ValidaEliminar @Cliente,@Empresa,@Carpeta"
        MiComando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        MiComando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        MiComando.Parameters.AddWithValue("@Carpeta", "" & Carpeta)
        MiComando.Connection = Conn
        DR = MiComando.ExecuteReader()
        If DR.Read() Then
            MessageBox.Show("La carpeta no puede ser eliminada, ya que contiene presupuestos asociados.", "Eliminar Carpeta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' The first reader must be closed before the same connection runs a second command,
            ' because SqlConnection allows only one open reader unless MARS is enabled.
            DR.Close()
            MiComando = New SqlCommand
            MiComando.CommandText = "exec TORVEREX_ObraPresupCarp_Eliminar @Cliente,@Empresa,@Carpeta"
            MiComando.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            MiComando.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            MiComando.Parameters.AddWithValue("@Carpeta", "" & Carpeta)
            MiComando.Connection = Conn
            DR = MiComando.ExecuteReader()
            MessageBox.Show("La carpeta fue eliminada.", "Eliminar Carpeta", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Closes whichever reader is still open: the validation reader when the delete was
        ' refused, or the delete reader otherwise.
        DR.Close()
        Cierra_Coneccion()
        XBuscadesde = 2
    End Sub
    Private Sub BtnElimCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnElimCarpeta.Click
        If DGVBuscar.Rows.Count = 0 Then Exit Sub
        If DGVBuscar.Rows.Count > 0 Then
            ' Only folder rows may be deleted. On a budget row, both folder buttons are switched
            ' off and nothing else happens.
            If DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value <> "0" Then
                BtnElimCarpeta.Enabled = False
                BtnEditCarpeta.Enabled = False
                Exit Sub
            End If
        End If

        xCarpeta = DGVBuscar("Carpeta", DGVBuscar.CurrentCell.RowIndex).Value
        xNombCarpeta = DGVBuscar("NombrePpto", DGVBuscar.CurrentCell.RowIndex).Value
        If MessageBox.Show("¿Desea eliminar la carpeta [" & Trim(xNombCarpeta) & "] y sus sub directorios?", "Eliminar Carpeta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            EliminaCarpeta(xCarpeta)
            XBuscadesde = 2
            If TxtNombreCarpetaVista.Text = "Carpeta Raíz" Or TxtNombreCarpetaVista.Text = "" Then
                xCarpeta = ""
                xNombCarpeta = ""
            End If
            ' The folder being viewed is the last code in TxtCodCarpeta, of the last length in TxtLargoCarpeta (none at the root).
            xCarpeta = Microsoft.VisualBasic.Right(TxtCodCarpeta.Text, Val(Mid(TxtLargoCarpeta.Text, InStrRev(TxtLargoCarpeta.Text, "-") + 1)))
            Buscar()
        End If
    End Sub
    Private Sub llenacajacarpeta()
        ' Adds one level to the path. From the root, opening folder "A1" named "Obras" gives code
        ' "A1", lengths "-2" and view "Carpeta Raíz --> Obras". Opening "B22" next gives "A1B22",
        ' "-2-3" and "Carpeta Raíz --> Obras --> …".
        TxtCodCarpeta.Text = TxtCodCarpeta.Text & xCarpeta
        TxtNombreCarpetaVista.Text = TxtNombreCarpetaVista.Text & " --> " & Trim(DGVBuscar("NombrePpto", DGVBuscar.CurrentCell.RowIndex).Value)
        TxtLargoCarpeta.Text = TxtLargoCarpeta.Text & "-" & Len(xCarpeta)
    End Sub
    Private Sub BtnSubirCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubirCarpeta.Click
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        xCarpeta = ""
        ' Walks back to the last "-" in the length box, then trims that length and that many code
        ' characters. For example, lengths "-2-3" and code "A1B22" give k = 3, which leaves "-2"
        ' and "A1".
        For i = 0 To Len(TxtLargoCarpeta.Text) - 1
            If Mid(Trim(TxtLargoCarpeta.Text), Len(TxtLargoCarpeta.Text) - i, 1) = "-" Then
                k = Mid(Trim(TxtLargoCarpeta.Text), Len(TxtLargoCarpeta.Text) - i + 1, Len(TxtLargoCarpeta.Text))
                TxtLargoCarpeta.Text = Mid(Trim(TxtLargoCarpeta.Text), 1, Len(TxtLargoCarpeta.Text) - i - 1)
                TxtCodCarpeta.Text = Mid(TxtCodCarpeta.Text, 1, Len(TxtCodCarpeta.Text) - k)
                ' Reads the new last length to find the parent folder's code. In the example, k =
                ' 2 and xCarpeta = Right("A1", 2) = "A1". At the first level the lengths become
                ' "", this loop does nothing, and xCarpeta stays "".
                For j = 0 To Len(TxtLargoCarpeta.Text) - 1
                    If Mid(Trim(TxtLargoCarpeta.Text), Len(TxtLargoCarpeta.Text) - j, 1) = "-" Then
                        k = Mid(Trim(TxtLargoCarpeta.Text), Len(TxtLargoCarpeta.Text) - j + 1, Len(TxtLargoCarpeta.Text))
                        xCarpeta = Microsoft.VisualBasic.Right(TxtCodCarpeta.Text, k)
                        Exit For
                    End If
                Next j
                Exit For
            End If
        Next i
        For i = 0 To Len(TxtNombreCarpetaVista.Text) - 1
            ' Drops the last "-->" and the name after it from the visible path.
            If Mid(Trim(TxtNombreCarpetaVista.Text), Len(TxtNombreCarpetaVista.Text) - i, 1) = ">" Then
                TxtNombreCarpetaVista.Text = Mid(Trim(TxtNombreCarpetaVista.Text), 1, Len(TxtNombreCarpetaVista.Text) - i - 3)
                Exit For
            End If
        Next i
        ' Reaching the root through this method resets all three path boxes, so the view shows
        ' "Carpeta Raíz" again.
        If xCarpeta = "" Then LimpiarCarpeta()
        XBuscadesde = 2
        ' Keeps the folder being viewed in step, so a later create or rename returns here.
        xCarpetaRenombr = xCarpeta
        Buscar()
        If DGVBuscar.Rows.Count = 0 Then
            BtnEditCarpeta.Enabled = False
            BtnElimCarpeta.Enabled = False
        Else
            BtnEditCarpeta.Enabled = True
            BtnElimCarpeta.Enabled = True
        End If

    End Sub

    Private Sub LimpiarCarpeta()
        xCarpeta = ""
        xCarpetaRenombr = ""
        TxtNombreCarpetaVista.Text = "Carpeta Raíz"
        TxtCodCarpeta.Text = ""
        TxtLargoCarpeta.Text = ""
    End Sub
    Private Sub BtnEditCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditCarpeta.Click
        If DGVBuscar.Rows.Count = 0 Then Exit Sub
        ' Only folder rows may be renamed. On a budget row, both folder buttons are switched off
        ' instead.
        If DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value <> "0" Then
            BtnElimCarpeta.Enabled = False
            BtnEditCarpeta.Enabled = False
        Else
            ' xCarpeta now points at the folder being renamed, which Edit_Carpeta sends as
            ' @CodigoCarpeta.
            xCarpeta = DGVBuscar("Carpeta", DGVBuscar.CurrentCell.RowIndex).Value
            xNombCarpeta = DGVBuscar("NombrePpto", DGVBuscar.CurrentCell.RowIndex).Value
            TxtNombreCarp.Text = xNombCarpeta.Trim
            PanelCreaCarpeta.Visible = True
            sCategoria = IIf(TxtNombreCarpetaVista.Text = "Carpeta Raíz" Or TxtNombreCarpetaVista.Text = "", 0, 1)
            LblTitulo.Text = ""
            ' This title makes BtnCreaCarp_Click call Edit_Carpeta instead of Grabar.
            LblTitulo.Text = LblTitulo.Text & "Editar Carpeta"
            TxtNombreCarp.Focus()
        End If
    End Sub
    Private Sub VerificaBotones(ByVal IdPresupuesto As Integer, ByVal Carpeta As String, ByVal NomCarpeta As String)
        If DGVBuscar.Rows.Count = 0 Then Exit Sub
        ' The root row can be neither edited, moved nor deleted, so every action button is
        ' switched off.
        If IdPresupuesto = 0 And Carpeta = "" Then 'Carpeta Raiz
            CboCarpeta.Enabled = False
            BtnMover.Enabled = False
            ButtonEditar.Enabled = False
            BtnElimCarpeta.Enabled = False
            BtnEditCarpeta.Enabled = False
            Exit Sub
        End If
        If IdPresupuesto <> 0 Then
            ' Remembers the budget for a later move. Folder editing is switched off, because it
            ' applies only to folder rows.
            xPresupuesto = IdPresupuesto
            CboCarpeta.Enabled = True
            BtnMover.Enabled = True
            ButtonEditar.Enabled = True
            BtnElimCarpeta.Enabled = False
            BtnEditCarpeta.Enabled = False
        Else 'Carpeta
            ' A single click on a folder makes it the current xCarpeta. A later Buscar, Nuevo or
            ' new folder then uses this folder until navigation resets xCarpeta.
            xCarpeta = Carpeta
            xNombCarpeta = NomCarpeta
            CboCarpeta.Enabled = False
            Llena_ComboCarpeta()
            BtnMover.Enabled = False
            ButtonEditar.Enabled = False
            BtnElimCarpeta.Enabled = True
            BtnEditCarpeta.Enabled = True
        End If
    End Sub

    Private Sub ButtonAyudaEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEstado.Click
        Dim oAyuda As New FormBGlosas
        ' Clearing the value first means that closing the picker without choosing leaves the
        ' status filter empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 66
        VELTEVIK_AccionActual = "Seleccionar"
        oAyuda.ShowDialog()
        TxtEstadoPresup.Text = VELTEVIK_varstr1
    End Sub


End Class
