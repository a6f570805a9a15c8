' Edits one project record in a Windows form: its header, its units (product lines), its
' additional parameters and its price lists, all read and written through stored procedures on the
' shared connection Conn. Load copies its keys from the shared VELTEVIK_ globals, then fills the
' combos, the header, the grids and the totals, and sets the screen mode with Activa_Campos.
' TxtIdDocumento holds the current project id, with 0 meaning not yet saved, and most actions stop
' until it is nonzero. Child dialogs receive their keys in VELTEVIK_ globals set just before
' ShowDialog, and selection dialogs return a value in VELTEVIK_varstr1, which is cleared first.
' After each write, the affected grid and the totals are read again from the database.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVIProyectoE
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtOtrosCostos As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load and set to "Nuevo" or "Editar" by the buttons;
    ''' which fields can be used is decided by Activa_Campos, not by this value.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public KeyBuscar As Long
    Public KeyBuscar1 As Long
    ''' <summary>
    ''' Document-type key passed to the audit, state, notes, approver and parameter dialogs and
    ''' procedures; it is taken from VELTEVIK_LlaveActual2 at load.
    ''' </summary>
    Public XIdTipodesde As String
    ''' <summary>
    ''' Becomes True as soon as RescatarCamposEspeciales finds at least one special field, and stays
    ''' False when the query returns no rows or fails.
    ''' </summary>
    Public ClienteConCamposEspeciales As Boolean

    ''' <summary>
    ''' The project's units (products) in the chosen order, as the project view screen lists them. The
    ''' hidden Grilla1 takes the same table, as the detail export writes it.
    ''' </summary>
    Private Sub LlenaGrillaContactos()
        Abre_Coneccion(False)
        ' The order argument is the text of ComboOrden, so it is always "Ubicacion" or
        ' "NombreProd" because the combo is a drop-down list.
        Dim CMD As New SqlClient.SqlDataAdapter("TORVEREX_VIProyectoDet_Buscar @IdDocumento,@Orden,@TipoDesde", Conn)
        ' Val turns the id text into a number: "45" gives 45, and an empty or non-numeric text
        ' gives 0.
        CMD.SelectCommand.Parameters.AddWithValue("@IdDocumento", Val(TxtIdDocumento.Text))
        CMD.SelectCommand.Parameters.AddWithValue("@Orden", ComboOrden.Text)
        CMD.SelectCommand.Parameters.AddWithValue("@TipoDesde", If(XIdTipodesde, ""))
        Dim DataTable1 As New DataTable
        ' On a query error a message is shown and an empty table is still bound, so the grid
        ' empties instead of keeping stale rows.
        Try
            CMD.Fill(DataTable1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' Without generated columns, only the grid's own columns appear, and columns of the result
        ' that have no grid column stay unseen.
        DGVContactos.AutoGenerateColumns = False
        DGVContactos.DataSource = DataTable1
        ' Both grids receive the same DataTable object, so unsaved edits made in DGVContactos also
        ' reach Grilla1 and the Excel export.
        Grilla1.DataSource = DataTable1
    End Sub

    Private Sub FormVIProyectoE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIProyectoE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This default is replaced a few steps below by VELTEVIK_LlaveActual2, whatever that
        ' global holds.
        XIdTipodesde = "Proyecto"

        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdDocumento.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual2
        ' The key is written a second time in numeric form: "00045" becomes "45", and a
        ' non-numeric key becomes "0", which leads to create mode.
        TxtIdDocumento.Text = Val(VELTEVIK_LlaveActual)

        KeyBuscar = 0
        KeyBuscar1 = 0

        ' The order matters. Inicia_campos fills ComboOrden before the units query reads its text.
        ' Llena_TipoProyectos binds the type list before Llena_Campos selects the project's type
        ' in it. total sums the grid only after LlenaGrillaContactos has filled it. Llena_Campos
        ' also calls LlenaGrillaParametros, so the parameters are read twice while loading.
        Inicia_campos()
        Llena_TipoProyectos()
        Llena_Campos()
        LlenaGrillaParametros()
        LlenaGrillaContactos()
        total()
        Llena_ListasPrecios()


        ' A saved project (id nonzero) opens in view mode 3, and an unsaved one in create mode 1.
        If Val(TxtIdDocumento.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If


    End Sub

    ''' <summary>
    ''' Blanks the header, rebuilds the fixed combos, sets the grid selection rules and decides
    ''' which extra columns show; ButtonNuevo calls it as well as Load.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombreProyecto.Text = ""
        TxtCodProyecto.Text = ""
        txtDescripcion.Text = ""
        ComboTipoProyecto.SelectedValue = ""
        TxtDireccion.Text = ""
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
        TxtFonos.Text = ""
        TxtEMail.Text = ""
        TxtMoneda2.Text = ""
        ' Index 0 of each state array is the starting state of a new document.
        TxtEstadoAprobado.Text = aEstadoAprobado(0) 'estado (borrador,aprobado,anulado)
        TxtEstado.Text = aEstadoDoc(0) 'estado (borrador,aprobado,anulado)
        TxtCResultado.Text = ""

        ' The lists are cleared before adding because this method runs again on ButtonNuevo;
        ' without Clear, "Si" and "No" would be added again.
        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0

        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Ubicacion")
        ComboOrden.Items.Add("NombreProd")
        ' Setting the index raises ComboOrden's SelectedIndexChanged, whose handler reloads the
        ' units grid with the current id; after ButtonNuevo that id is 0.
        ComboOrden.SelectedIndex = 0

        ' One row at a time is selected, so CurrentCell.RowIndex identifies the single unit used
        ' by delete, detail and product lookups.
        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False

        DGVContactos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVContactos.MultiSelect = False


        DGVParametros.Refresh()
        ' Runs before the grid refresh so the CampoTexto columns are already hidden or titled when
        ' the grid repaints.
        RescatarCamposEspeciales()
        DGVContactos.Refresh()

        ' A drop-down list lets the user choose only one of the two order values, so the text sent
        ' to the units query is always one of them.
        ComboOrden.DropDownStyle = ComboBoxStyle.DropDownList
        Label37.Text = VELTEVIK_NombreNivel3
        ' ToUpper makes the test case-insensitive: "Peru", "PERU" and "peru" all rename the Rol
        ' header.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            DGVContactos.Columns("Rol").HeaderText = "Reg. Públicos"
        End If

    End Sub

    Private Sub LlenaGrillaParametros()
        ' With no saved project nothing is read and the grid keeps whatever it showed, which is
        ' why ButtonNuevo clears it itself.
        If TxtIdDocumento.Text = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim sql As String

        ' The document type 'Proyecto' and the 'Si' flag are fixed literals here, whatever
        ' XIdTipodesde holds.
        sql = "TORVEREX_VIParametrosRecibe_Buscar @Cliente,@Empresa,@IdDocumento,'Proyecto'"
        sql += ",'Si'"
        sql = sql & ",@TipoProyecto"
        Dim CMD As New SqlDataAdapter(sql, Conn)
        AgregaParametro(CMD.SelectCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(CMD.SelectCommand, "@Empresa", VELTEVIK_Empresa)
        AgregaParametro(CMD.SelectCommand, "@IdDocumento", TxtIdDocumento.Text)
        ' An unselected type (Nothing) compares equal to "" in VB, so both an empty and a missing
        ' selection send "".
        AgregaParametro(CMD.SelectCommand, "@TipoProyecto", IIf(ComboTipoProyecto.SelectedValue <> "", ComboTipoProyecto.SelectedValue, ""))
        ' The BindingSource only passes its DataSource along, so the grid ends up bound to the
        ' DataTable itself.
        Dim BindingSource1 As New BindingSource
        Dim DataTable1 As New DataTable
        ' There is no Try around this Fill, so a query error reaches the caller and the close call
        ' below is not run.
        CMD.Fill(DataTable1)
        BindingSource1.DataSource = DataTable1
        DGVParametros.DataSource = BindingSource1.DataSource
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Campos()
        Dim DS As New DataSet
        Abre_Coneccion(False)
        Dim myCommand As New SqlCommand
        ' The format string has no placeholders, so String.Format returns it unchanged.
        myCommand.CommandText = String.Format("exec TORVEREX_ViProyecto_editar @Cliente,@Empresa,@IdDocumento")
        myCommand.Connection = Conn
        AgregaParametro(myCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(myCommand, "@Empresa", VELTEVIK_Empresa)
        AgregaParametro(myCommand, "@IdDocumento", Val(TxtIdDocumento.Text))
        Dim dr As SqlDataReader = myCommand.ExecuteReader()
        ' Only the first row is used; when none comes back, the fields keep the values they
        ' already had, such as the blanks set by Inicia_campos.
        If dr.Read() Then
            ' Each field maps DBNull to "", and IIf evaluates both branches before choosing one.
            TxtIdDocumento.Text = IIf(DBNull.Value.Equals(dr.Item("IdDocumento")), "", dr.Item("IdDocumento"))
            TxtCodProyecto.Text = IIf(DBNull.Value.Equals(dr.Item("CodProy")), "", dr.Item("CodProy"))
            TxtNombreProyecto.Text = IIf(DBNull.Value.Equals(dr.Item("NombreProy")), "", dr.Item("NombreProy"))
            txtDescripcion.Text = IIf(DBNull.Value.Equals(dr.Item("descripcion")), "", dr.Item("descripcion"))
            TxtDireccion.Text = IIf(DBNull.Value.Equals(dr.Item("Direccion")), "", dr.Item("Direccion"))
            TxtComuna.Text = IIf(DBNull.Value.Equals(dr.Item("Comuna")), "", dr.Item("Comuna"))
            TxtCiudad.Text = IIf(DBNull.Value.Equals(dr.Item("Ciudad")), "", dr.Item("Ciudad"))
            TxtFonos.Text = IIf(DBNull.Value.Equals(dr.Item("Fono")), "", dr.Item("Fono"))
            TxtEMail.Text = IIf(DBNull.Value.Equals(dr.Item("Email")), "", dr.Item("Email"))
            TxtCResultado.Text = IIf(DBNull.Value.Equals(dr.Item("CResultado")), "", dr.Item("CResultado"))
            TxtMoneda2.Text = IIf(DBNull.Value.Equals(dr.Item("Moneda")), "", dr.Item("Moneda"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(dr.Item("Estado")), "", dr.Item("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(dr.Item("EstadoAprobado")), "", dr.Item("EstadoAprobado"))

            ComboVigente.Text = IIf(DBNull.Value.Equals(dr.Item("Activo")), "", dr.Item("Activo"))
            ' The value is matched against the Nombre column, which Llena_TipoProyectos bound as
            ' ValueMember.
            ComboTipoProyecto.SelectedValue = IIf(DBNull.Value.Equals(dr.Item("TipoProyecto")), "", dr.Item("TipoProyecto"))

        End If
        ' The reader is closed before the parameters are read again, so that query runs with the
        ' project's type now selected in the combo.
        dr.Close()
        Cierra_Coneccion()
        LlenaGrillaParametros()
        DGVParametros.Refresh()
    End Sub

    Private Sub Activa_Campos(ByVal n As Integer) 'n=1 Agregar, 2 Editar, 3 Vista
        ' The header is typed while creating or editing; the code only while creating.
        TxtCodProyecto.ReadOnly = (n <> 1)
        ' In view mode the header can't be typed and Grabar is off, while Editar, Eliminar and the
        ' state buttons work only in view mode, that is, on a saved project.
        PanelCabeza.Enabled = (n <> 3)
        ButtonGrabar.Enabled = (n <> 3)
        ButtonEditar.Enabled = (n = 3)
        ButtonEliminar.Enabled = (n = 3)
        ButtonEstado.Enabled = (n = 3)
        ButtonAprobado.Enabled = (n = 3)
        ButtonNotas.Enabled = True
        ' The nested IIf gives 1 → "Creando...", 2 → "Editando...", and any other value → "Vista".
        LblAccion.Text = IIf(n = 1, "Creando...", IIf(n = 2, "Editando...", "Vista"))
    End Sub

    ''' <summary>
    ''' Sums the Precio column and counts the rows. For example, prices 1000 and 2500.5 give total
    ''' "3,500.50" and quantity "2.00" (N2 format, current culture separators).
    ''' </summary>
    Private Sub total()

        Dim xtotal As Double
        Dim xcantidad As Long
        For i = 0 To DGVContactos.Rows.Count - 1
            xtotal = xtotal + Val(DGVContactos.Rows(i).Cells("Precio").Value)
            ' Every row adds one to the count, whatever its price, including a price of 0.
            xcantidad = xcantidad + 1
        Next

        txtTotal.Text = xtotal.ToString("N2")
        TxtCantidad.Text = xcantidad.ToString("N2")
    End Sub

    ''' <summary>
    ''' Two handlers are attached to this event (this one and DGVBuscar_DoubleClick), so one
    ''' double-click both recomputes the totals and opens the product sheet.
    ''' </summary>
    Private Sub DGVContactos_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVContactos.DoubleClick
        total()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        ' Keys 3 and 4 are blanked so the dialog does not see values left by an earlier dialog.
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        ' The shared VELTEVIK_ globals are overwritten here and not restored. This form copied its own
        ' keys in Load, so it no longer depends on them.
        f.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim f As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        ' This dialog gets the literal "Proyecto" as its type, not XIdTipodesde.
        VELTEVIK_LlaveActual = "Proyecto"
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)

        ' Valida_Usuario decides the edit (level 3) and delete (level 4) rights for "M10", which
        ' are passed to the dialog as "Si" or "No".
        f.MOD_EDITA = IIf(Valida_Usuario("M10", 3), "Si", "No")
        f.MOD_ELIMINA = IIf(Valida_Usuario("M10", 4), "Si", "No")
        f.ShowDialog()

    End Sub

    Private Sub Llena_TipoProyectos()
        Dim dt As New DataTable
        ' The column exists before Fill, so DisplayMember and ValueMember name a real column even
        ' when no rows come back.
        dt.Columns.Add("Nombre", GetType(String))

        Dim sql As String
        Dim cmd As SqlDataAdapter

        sql = "TORVEREX_VIglosas_Buscar @Cliente,@Empresa,47" 'Proyectos

        cmd = New SqlDataAdapter(sql, Conn)
        AgregaParametro(cmd.SelectCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(cmd.SelectCommand, "@Empresa", VELTEVIK_Empresa)
        cmd.Fill(dt)

        ComboTipoProyecto.DataSource = dt
        ComboTipoProyecto.DisplayMember = "Nombre"
        ComboTipoProyecto.ValueMember = "Nombre"
        ' SelectedIndex is set only when the query returns rows. Fill opens and closes Conn itself
        ' when it is closed, so no Abre_Coneccion is needed.
        If dt.Rows.Count > 0 Then ComboTipoProyecto.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Also raised when Inicia_campos sets the index, so each call to Inicia_campos reloads the
    ''' units grid.
    ''' </summary>
    Private Sub ComboOrden_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboOrden.SelectedIndexChanged
        LlenaGrillaContactos()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub Imprimir()

 
    End Sub

    ''' <summary>
    ''' Opens the product sheet of the unit under the current cell, keyed by its idrec.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVContactos.DoubleClick
        'CARACTERISTICAS DEL PRODUCTO
        Dim xId As String = "0"
        Dim xsql As String = ""
        If Not IsNothing(DGVContactos.CurrentCell) Then
            ' Acts only when the current cell is also selected, that is, on a double-click over a
            ' chosen row.
            If DGVContactos.CurrentCell.Selected Then
                Dim f As New FormVIProductosV
                VELTEVIK_AccionActual = "Ver"
                VELTEVIK_LlaveActual2 = "Producto"
                ' A DBNull idrec becomes "", whose Val is 0, so that unit shows the message
                ' instead of opening the sheet.
                VELTEVIK_LlaveActual = DGVContactos.Item("idrec", DGVContactos.CurrentCell.RowIndex).Value.ToString

                If Val(VELTEVIK_LlaveActual) > 0 Then
                    f.ShowDialog()
                Else
                    MsgBox("No Se encontraron Caracteristicas")
                End If

            End If
        End If
    End Sub

    Private Sub DGVContactos_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVContactos.CellContentClick
        Dim xId As String = "0"
        Dim xsql As String = ""

        ' The links are found by column position: 14 reservation, 15 promise, 16 deed. Adding or
        ' moving a grid column before them changes which one opens.
        If e.ColumnIndex = 14 Then
            xId = DGVContactos.Item("IdReserva", e.RowIndex).Value.ToString
            xsql = "exec TORVEREX_VIReserva_Editar @Cliente,@Empresa,@Id"
        End If
        If e.ColumnIndex = 15 Then
            xId = DGVContactos.Item("IdPromesa", e.RowIndex).Value.ToString
            xsql = "exec TORVEREX_VIPromesa_Editar @Cliente,@Empresa,@Id"
        End If
        If e.ColumnIndex = 16 Then
            xId = DGVContactos.Item("IdEscritura", e.RowIndex).Value.ToString
            xsql = "exec TORVEREX_VIEscritura_Editar @Cliente,@Empresa,@Id"
        End If

        ' A blank or zero id (or a click in any other column, which leaves xId "0") does nothing.
        If Val(xId) > 0 Then
            Abre_Coneccion(False)

            Dim myCommand As New SqlCommand
            Dim xadmin As Integer = 0

            myCommand.CommandText = String.Format(xsql)
            myCommand.Connection = Conn
            AgregaParametro(myCommand, "@Cliente", VELTEVIK_Cliente)
            AgregaParametro(myCommand, "@Empresa", VELTEVIK_Empresa)
            AgregaParametro(myCommand, "@Id", Val(xId))
            Dim dr As SqlDataReader = myCommand.ExecuteReader()

            ' A null idadmin counts as 0, so no admin form opens for it.
            If dr.Read() Then xadmin = IIf(DBNull.Value.Equals(dr.Item("idadmin")), 0, dr.Item("idadmin"))
            dr.Close()
            Cierra_Coneccion()

            ' After the admin form closes, the units grid and totals are read again.
            If Val(xadmin) > 0 Then
                Dim f As New FormVIAdminE
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = xadmin
                f.ShowDialog()
                LlenaGrillaContactos()
                total()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Hides the four extra columns, then shows and titles one for each special field returned, in
    ''' row order. Every name goes to LstCamposExtras, but only the first four get a column: with
    ''' two rows "A" and "B", CampoTexto1 and CampoTexto2 show with those titles.
    ''' </summary>
    Private Sub RescatarCamposEspeciales()
        LstCamposExtras.Items.Clear()
        ClienteConCamposEspeciales = False

        DGVContactos.Columns("CampoTexto1").Visible = False
        DGVContactos.Columns("CampoTexto2").Visible = False
        DGVContactos.Columns("CampoTexto3").Visible = False
        DGVContactos.Columns("CampoTexto4").Visible = False

        Abre_Coneccion(False)
        Dim sql As String
        ' The arguments 0, 'Si' and 'CamposEspeciales' are fixed, so the same list is read for
        ' every project of the client and company.
        sql = "exec TORVEREX_VIParametros_Buscar @Cliente,@Empresa,0, 'Si','CamposEspeciales'"
        Dim CMD As New SqlDataAdapter(sql, Conn)
        AgregaParametro(CMD.SelectCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(CMD.SelectCommand, "@Empresa", VELTEVIK_Empresa)
        Dim BindingSource1 As New BindingSource
        Dim DataTable1 As New DataTable
        Dim DataSet1 As New DataSet

        Try
            CMD.Fill(DataTable1)
            BindingSource1.DataSource = DataTable1
        Catch ex As Exception
            ' After a failed query the loop runs over an empty table, so all four columns stay
            ' hidden.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        For i = 0 To DataTable1.Rows.Count - 1
            ' Set on every pass, so any row at all makes it True.
            ClienteConCamposEspeciales = True

            LstCamposExtras.Items.Add(DataTable1.Rows(i).Item("Nombre").ToString.Trim)

            If i = 0 Then
                DGVContactos.Columns("CampoTexto1").HeaderText = DataTable1.Rows(i).Item("Nombre").ToString.Trim
                DGVContactos.Columns("CampoTexto1").Visible = True
            End If
            If i = 1 Then
                DGVContactos.Columns("CampoTexto2").HeaderText = DataTable1.Rows(i).Item("Nombre").ToString.Trim
                DGVContactos.Columns("CampoTexto2").Visible = True
            End If
            If i = 2 Then
                DGVContactos.Columns("CampoTexto3").HeaderText = DataTable1.Rows(i).Item("Nombre").ToString.Trim
                DGVContactos.Columns("CampoTexto3").Visible = True
            End If
            If i = 3 Then
                DGVContactos.Columns("CampoTexto4").HeaderText = DataTable1.Rows(i).Item("Nombre").ToString.Trim
                DGVContactos.Columns("CampoTexto4").Visible = True
            End If

        Next i

    End Sub

    Private Sub ButtonExportarDetalleProyecto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExportarDetalleProyecto.Click
        ExportarExcelGrillaDetalleProyecto()
    End Sub

    Private Sub ExportarExcelGrillaDetalleProyecto()
        ' The name is cleared first so a cancelled dialog leaves "" and no file is written;
        ' otherwise the previous name would be reused.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                ' Grilla1 shares DGVContactos's table, so the file holds the units as they are
                ' loaded, including edits that have not been saved.
                Exportador.Export(Grilla1, SaveFile.FileName)
                MsgBox("Exportacion completa", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If

    End Sub

    Private Sub AgregaParametro(ByVal cmd As SqlCommand, ByVal nombre As String, ByVal valor As Object)
        ' "" & valor turns Nothing into "" and a number into its text (45 → "45"), so every
        ' parameter added this way is a string parameter.
        cmd.Parameters.AddWithValue(nombre, CStr("" & valor))
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        MOD_AccionActual = "Nuevo"
        ' The id becomes "0", and Inicia_campos then reloads the units grid for id 0 through
        ' ComboOrden's change event.
        TxtIdDocumento.Text = 0
        Inicia_campos()
        ' Cleared here because LlenaGrillaParametros does nothing while the id is 0.
        DGVParametros.DataSource = Nothing
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If Val(TxtIdDocumento.Text) = 0 Then Exit Sub
        MOD_AccionActual = "Editar"
        ' Only the mode changes and nothing is read again, so editing starts from the values on
        ' screen.
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Also run by ButtonAprobado and ButtonEnviar, so its checks, its reload and its switch to
    ''' view mode apply there as well.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Or evaluates both tests, and a blank code or a blank name stops the save.
        If TxtCodProyecto.Text.Trim = "" Or TxtNombreProyecto.Text.Trim = "" Then
            MsgBox("Debe ingresar Codigo y Nombre del Proyecto.")
            Exit Sub
        End If
        ' Taken before the call, because the id written back afterwards would make a new project
        ' look saved.
        Dim Nuevo As Boolean = (Val(TxtIdDocumento.Text) = 0)
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_ViProyecto_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Sent as 0 for a new project or as the current id; whatever the procedure leaves in
            ' this InputOutput parameter is written back to TxtIdDocumento.
            Dim Id As SqlParameter = cmd.Parameters.Add("@IdDocumento", SqlDbType.BigInt)
            Id.Value = Val(TxtIdDocumento.Text)
            Id.Direction = ParameterDirection.InputOutput
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            ' A text longer than the parameter size is truncated to it when sent: a 25-character
            ' code goes as its first 20 characters.
            cmd.Parameters.Add("@CodProy", SqlDbType.VarChar, 20).Value = TxtCodProyecto.Text
            cmd.Parameters.Add("@NombreProy", SqlDbType.VarChar, 100).Value = TxtNombreProyecto.Text
            cmd.Parameters.Add("@Descripcion", SqlDbType.VarChar, 200).Value = txtDescripcion.Text
            cmd.Parameters.Add("@Direccion", SqlDbType.VarChar, 100).Value = TxtDireccion.Text
            cmd.Parameters.Add("@Comuna", SqlDbType.VarChar, 50).Value = TxtComuna.Text
            cmd.Parameters.Add("@Ciudad", SqlDbType.VarChar, 50).Value = TxtCiudad.Text
            cmd.Parameters.Add("@Fono", SqlDbType.VarChar, 50).Value = TxtFonos.Text
            cmd.Parameters.Add("@Email", SqlDbType.VarChar, 100).Value = TxtEMail.Text
            cmd.Parameters.Add("@CResultado", SqlDbType.VarChar, 20).Value = TxtCResultado.Text
            cmd.Parameters.Add("@Moneda", SqlDbType.VarChar, 20).Value = TxtMoneda2.Text
            cmd.Parameters.Add("@Estado", SqlDbType.VarChar, 20).Value = TxtEstado.Text
            cmd.Parameters.Add("@EstadoAprobado", SqlDbType.VarChar, 20).Value = TxtEstadoAprobado.Text
            cmd.Parameters.Add("@Activo", SqlDbType.VarChar, 2).Value = ComboVigente.Text
            ' If() turns a missing selection into "" before ToString, so no null is dereferenced.
            cmd.Parameters.Add("@TipoProyecto", SqlDbType.VarChar, 50).Value = If(ComboTipoProyecto.SelectedValue, "").ToString
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdDocumento.Text = Id.Value
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' A new project records its starting state and a "Crea" note; an existing one records a
        ' "Modifica" note.
        If Nuevo Then
            Graba_Estados(XIdTipodesde, Val(TxtIdDocumento.Text), "Estado", TxtEstado.Text)
            Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Crea", "Crea Proyecto " & TxtCodProyecto.Text)
        Else
            Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Modifica", "Modifica Proyecto " & TxtCodProyecto.Text)
        End If
        MOD_AccionActual = "Editar"
        ' Reading the record back shows what was stored, for example truncated texts, and the mode
        ' returns to view.
        Llena_Campos()
        Activa_Campos(3)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Val(TxtIdDocumento.Text) = 0 Then Exit Sub
        ' Only Yes goes on; the form closes only after the delete succeeds and stays open when it
        ' fails.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_ViProyecto_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdDocumento", SqlDbType.BigInt).Value = Val(TxtIdDocumento.Text)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim formulario As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        ' Both keys 2 and 3 get the project id, and the record is read again afterwards so the new
        ' state shows.
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdDocumento.Text)
        formulario.ShowDialog()
        Llena_Campos()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim MiForm As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde
        VELTEVIK_LlaveActual2 = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdDocumento.Text)
        ' "No" is passed when the state equals aEstadoDoc(2), and "Si" for any other state.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = aEstadoDoc(2), "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' Cleared before the dialog so that closing it without a choice leaves "" and nothing
        ' changes.
        VELTEVIK_varstr1 = ""
        MiForm.ShowDialog()
        ' And evaluates both conditions; only a returned value that differs from the current one
        ' is applied, and it is stored through ButtonGrabar_Click, which reloads the record and
        ' returns to view mode.
        If VELTEVIK_varstr1 <> "" And TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
            TxtEstadoAprobado.Text = VELTEVIK_varstr1
            ButtonGrabar_Click(ButtonGrabar, EventArgs.Empty)
        End If
    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f As New FormBGlosas
        ' Cleared first so that a cancelled selection leaves the currency unchanged.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtMoneda2.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaCResultados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultados.Click
        Dim f As New FormBGlosas2
        ' The same clear-then-read pattern as the currency lookup: only a returned value replaces
        ' the text.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtCResultado.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' The units of the project, in the order chosen, are read again; the products panel lists
    ''' those whose name holds the text given.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        LlenaGrillaContactos()
        total()
        Dim DT As DataTable = TryCast(DGVContactos.DataSource, DataTable)
        ListBClaseN1.DataSource = Nothing
        ' When the table lacks the needed columns, for example after a failed query, the list
        ' stays empty.
        If DT Is Nothing OrElse Not DT.Columns.Contains("NombreProd") OrElse Not DT.Columns.Contains("IdProyDet") Then Exit Sub
        ListBClaseN1.DisplayMember = "NombreProd"
        ListBClaseN1.ValueMember = "IdProyDet"
        ' The text is escaped for a DataView LIKE: ' is doubled, and [, * and % are wrapped in
        ' brackets. The [ is escaped first so the brackets added for * and % are not escaped
        ' again. "Casa 5%" gives NombreProd LIKE '%Casa 5[%]%', sorted by name over the same
        ' table.
        ListBClaseN1.DataSource = New DataView(DT, "NombreProd LIKE '%" & txtNombreProd.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'", "NombreProd", DataViewRowState.CurrentRows)
    End Sub

    ''' <summary>
    ''' The product chosen in the products panel goes into the detail panel.
    ''' </summary>
    Private Sub ListBClaseN1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBClaseN1.DoubleClick
        ' The items are DataRowViews from the filter's DataView; with nothing selected
        ' SelectedItem is Nothing and the test fails.
        If TypeOf ListBClaseN1.SelectedItem Is DataRowView Then Edita_Unidad(ListBClaseN1.SelectedItem)
    End Sub

    ''' <summary>
    ''' A delivery date takes only digits and date separators.
    ''' </summary>
    Private Sub txtFechaEntrega_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFechaEntrega.KeyPress
        ' Digits, "/" and "-" pass, and control keys such as Backspace pass too; any other key,
        ' such as "a", is dropped by setting Handled.
        If Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "/"c Or e.KeyChar = "-"c Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The project's additional parameters, edited in FormVIParametrosRecibeE and listed again.
    ''' </summary>
    Private Sub ButtonParametrosAdic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParametrosAdic.Click
        ' Needs a saved project; the parameters grid is read again after the dialog closes.
        If Val(TxtIdDocumento.Text) = 0 Then Exit Sub
        Dim f As New FormVIParametrosRecibeE
        ' The dialog receives the id, name, document type and project type in keys 1 to 4.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(TxtIdDocumento.Text)
        VELTEVIK_LlaveActual2 = TxtNombreProyecto.Text
        VELTEVIK_LlaveActual3 = XIdTipodesde
        VELTEVIK_LlaveActual4 = If(ComboTipoProyecto.SelectedValue, "").ToString
        f.ShowDialog()
        LlenaGrillaParametros()
    End Sub

    Private Sub DGVParametros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVParametros.DoubleClick
        ' Double-clicking a parameter opens the same editor as the button.
        ButtonParametrosAdic_Click(ButtonParametrosAdic, EventArgs.Empty)
    End Sub

    Private Sub ButtonAyudaCiudad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCiudad.Click
        Dim FormPase As New FormBLocalidades2
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        FormPase.ShowDialog()
        ' The commune is copied together with the city, even when VELTEVIK_varstr2 comes back
        ' empty.
        If VELTEVIK_varstr1 <> "" Then
            TxtCiudad.Text = VELTEVIK_varstr1
            TxtComuna.Text = VELTEVIK_varstr2
        End If
    End Sub


    ''' <summary>
    ''' The approvers of the project (approvals of works' documents, group 1, of the project's code).
    ''' </summary>
    Private Sub ButtonAprobadores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobadores.Click
        Dim FormPase As New FormBAprobadores
        VELTEVIK_LlaveActual = 1
        ' The approvers are keyed by the project's code, not by its id.
        VELTEVIK_LlaveActual2 = TxtCodProyecto.Text
        FormPase.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends the project to its approvers by mail, as the financing screen sends its plans: the
    ''' approvals are recorded, the state moves on and the project is saved.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If Val(TxtIdDocumento.Text) = 0 Then Exit Sub
        ' An approved project can't be sent again until it is disapproved.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If
        ' Mails go out first, then the approvers are recorded, and only then is the approval state
        ' computed.
        Lee_Aprobadores_Mail(TxtCodProyecto.Text, XIdTipodesde, XIdTipodesde, TxtIdDocumento.Text, 0)
        Graba_Aprobadores(TxtCodProyecto.Text, XIdTipodesde, Val(TxtIdDocumento.Text), 0)
        ' When Llena_EstadoAprobado returns anything other than aEstadoAprobado(2), the field
        ' becomes aEstadoAprobado(2); when it returns aEstadoAprobado(2), the field becomes
        ' aEstadoAprobado(1).
        If Llena_EstadoAprobado(TxtCodProyecto.Text, XIdTipodesde) <> aEstadoAprobado(2) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(2)
        Else
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
        End If
        ' Only a document in the first state moves to the second and has that move recorded; other
        ' states are left as they are.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(XIdTipodesde, Val(TxtIdDocumento.Text), "Estado", TxtEstado.Text)
        End If
        ' The save runs after the state changes so they are stored with the project, and the note
        ' is written afterwards.
        ButtonGrabar_Click(ButtonGrabar, EventArgs.Empty)
        Graba_Notas(XIdTipodesde, Val(TxtIdDocumento.Text), "Enviar", "Envia Mail Aprobadores Proyecto " & TxtCodProyecto.Text)
        MsgBox("Proceso terminado.")
    End Sub

    ''' <summary>
    ''' The kinds of financing of the project (FormVIFinanciminetoTipos, keyed by the project's code).
    ''' </summary>
    Private Sub btn_tipofi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tipofi.Click
        ' Keyed by the project's code, so only a blank code stops it; a saved id is not required.
        If TxtCodProyecto.Text.Trim = "" Then Exit Sub
        Dim f As New FormVIFinanciminetoTipos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtCodProyecto.Text
        VELTEVIK_LlaveActual2 = "Tipos de Financiamiento " & TxtNombreProyecto.Text
        f.ShowDialog()
    End Sub

    ' The units' specific data (role, address, delivery and the extra fields) are edited in the
    ' units grid: Editar opens those columns, Limpiar drops the changes, Actualizar saves them.
    Private ReadOnly ColumnasDatosEspecificos() As String = {"Rol", "Direccion", "FechaEntrega", "NombreNivel1", "NombreNivel2", "NombreNivel3", "NombreNivel4", "CampoTexto1", "CampoTexto2", "CampoTexto3", "CampoTexto4"}

    Private Sub Edita_DatosEspecificos(ByVal Edita As Boolean)
        DGVContactos.ReadOnly = Not Edita
        For Each Columna As DataGridViewColumn In DGVContactos.Columns
            ' A column is editable only while editing and when listed: with Edita True, "Rol"
            ' opens and "Precio" stays read-only; with False, every column is read-only.
            Columna.ReadOnly = Not (Edita And ColumnasDatosEspecificos.Contains(Columna.Name))
        Next
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        ' Needs a saved project.
        If Val(TxtIdDocumento.Text) = 0 Then Exit Sub
        Edita_DatosEspecificos(True)
    End Sub

    Private Sub ButtonElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElim.Click
        Edita_DatosEspecificos(False)
        ' Changes exist only in the loaded DataTable, so reading it again from the database drops
        ' them.
        LlenaGrillaContactos()
        total()
    End Sub

    ''' <summary>
    ''' Saves the specific data of every unit through TORVEREX_VIProyectoDet_ActualizaDatosEspecificos,
    ''' as FormVIProyectoEDatosEspecificos does (a date of 1/1/1900 or none goes as "").
    ''' </summary>
    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        ' Commits the cell being typed into the DataTable; without this the last value typed would
        ' not be sent.
        DGVContactos.EndEdit()
        Dim DT As DataTable = TryCast(DGVContactos.DataSource, DataTable)
        If DT Is Nothing OrElse Not DT.Columns.Contains("IdProyDet") Then Exit Sub
        Try
            Abre_Coneccion(False)
            For Each Fila As DataRow In DT.Rows
                ' Reading the values of a deleted row throws, so such rows are skipped.
                If Fila.RowState = DataRowState.Deleted Then Continue For
                ' One call is made for every remaining row, whether or not it was changed.
                Dim cmd As New SqlCommand("TORVEREX_VIProyectoDet_ActualizaDatosEspecificos", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@idProyDet", SqlDbType.BigInt).Value = Val(Fila("IdProyDet") & "")
                For Each Campo As String In ColumnasDatosEspecificos
                    If Campo = "FechaEntrega" Then Continue For
                    ' Direccion goes as up to 200 characters and the rest as up to 100; a column
                    ' absent from the table is sent as "", and & "" turns DBNull into "".
                    cmd.Parameters.Add("@" & Campo, SqlDbType.VarChar, If(Campo = "Direccion", 200, 100)).Value = If(DT.Columns.Contains(Campo), Fila(Campo) & "", "")
                Next
                Dim Fecha As String = ""
                ' A blank, non-date or 1/1/1900 value is sent as ""; any other date goes as its
                ' short-date text in the current culture. CDate("1/1/1900") reads the same in
                ' day-first and month-first cultures.
                If DT.Columns.Contains("FechaEntrega") AndAlso IsDate(Fila("FechaEntrega")) AndAlso CDate(Fila("FechaEntrega")) <> CDate("1/1/1900") Then
                    Fecha = FormatDateTime(CDate(Fila("FechaEntrega")), DateFormat.ShortDate)
                End If
                cmd.Parameters.Add("@FechaEntrega", SqlDbType.VarChar, 100).Value = Fecha
                cmd.ExecuteNonQuery()
            Next
            ' A failure ends the loop; rows sent before it stay saved.
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.Message.ToString)
        End Try
        ' Whether the save worked or not, the grid returns to read-only and is read again.
        Edita_DatosEspecificos(False)
        LlenaGrillaContactos()
        total()
    End Sub

    ' A unit (product) of the project, in the detail panel: TxtIdProyDetalle holds its line, 0 for a
    ' new one.
    Private Sub btnNuevoProyDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevoProyDet.Click
        ' Id 0 makes the next Grabar_Producto send the panel as a new line; this method also runs
        ' after a successful save.
        TxtIdProyDetalle.Text = 0
        CodIdProyDet.Text = ""
        Cod_ProyGrilla.Text = ""
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        txtPrecio.Text = 0
        TxtDescuento.Text = 0
        txtUbicacion.Text = ""
        txtTerreno.Text = 0
        txtConstruido.Text = 0
        txtFechaEntrega.Value = VELTEVIK_Fecha
        TxtNroRol.Text = ""
        TxtDirAsignada.Text = ""
        CboBloqueo.Text = "No"
        TxtTexto1.Text = ""
        TxtTexto2.Text = ""
        TxtTexto3.Text = ""
        TxtTexto4.Text = ""
    End Sub

    ''' <summary>
    ''' The unit the grid is on, into the detail panel.
    ''' </summary>
    Private Sub ButtonConEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConEditar.Click
        ' The grid's new-row placeholder or an empty grid has no DataRowView, so the message is
        ' shown.
        If DGVContactos.CurrentRow Is Nothing OrElse Not TypeOf DGVContactos.CurrentRow.DataBoundItem Is DataRowView Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Edita_Unidad(DGVContactos.CurrentRow.DataBoundItem)
    End Sub

    Private Sub Edita_Unidad(ByVal F As DataRowView)
        ' V returns "" for a column the table lacks and, through & "", for DBNull, so every field
        ' gets a string.
        Dim V = Function(Campo As String) If(F.Row.Table.Columns.Contains(Campo), F(Campo) & "", "")
        ' Val keeps the id numeric; a row without IdProyDet gives 0, so saving it would send it as
        ' a new line.
        TxtIdProyDetalle.Text = Val(V("IdProyDet"))
        CodIdProyDet.Text = V("IdProyDet")
        Cod_ProyGrilla.Text = V("CodProd")
        TxtIdRec.Text = V("idrec")
        TxtNombre.Text = V("NombreProd")
        TxtUnidad.Text = V("UniProd")
        txtPrecio.Text = Val(V("Precio"))
        TxtDescuento.Text = Val(V("Descuento"))
        txtUbicacion.Text = V("Ubicacion")
        txtTerreno.Text = Val(V("MtTerreno"))
        txtConstruido.Text = Val(V("MtConstruido"))
        ' Only a parsable date replaces the picker's value; otherwise the picker keeps its
        ' previous date.
        If IsDate(V("FechaEntrega")) Then txtFechaEntrega.Value = CDate(V("FechaEntrega"))
        TxtNroRol.Text = V("Rol")
        TxtDirAsignada.Text = V("Direccion")
        CboBloqueo.Text = V("Bloqueado")
        TxtTexto1.Text = V("CampoTexto1")
        TxtTexto2.Text = V("CampoTexto2")
        TxtTexto3.Text = V("CampoTexto3")
        TxtTexto4.Text = V("CampoTexto4")
    End Sub

    Private Sub ButtonConBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConBorrar.Click
        If IsNothing(DGVContactos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VIProyectoDet_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' & "" turns a DBNull id into "", which Val sends as 0.
            cmd.Parameters.Add("@IdProyDet", SqlDbType.BigInt).Value = Val(DGVContactos.Item("IdProyDet", DGVContactos.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The grid and totals are read again whether the delete worked or not.
        LlenaGrillaContactos()
        total()
    End Sub

    ''' <summary>
    ''' Saves the unit of the detail panel as a line of the project (TORVEREX_VIProyectoDet_Grabar,
    ''' the columns the units grid lists).
    ''' </summary>
    Private Sub Grabar_Producto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grabar_Producto.Click
        ' Units need a saved project to attach to.
        If Val(TxtIdDocumento.Text) = 0 Then
            MsgBox("Debe grabar el proyecto primero.")
            Exit Sub
        End If
        If TxtNombre.Text.Trim = "" Then
            MsgBox("Debe ingresar el Nombre del Producto.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VIProyectoDet_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' 0 after btnNuevoProyDet, or the line's id after Edita_Unidad.
            cmd.Parameters.Add("@IdProyDet", SqlDbType.BigInt).Value = Val(TxtIdProyDetalle.Text)
            cmd.Parameters.Add("@IdProy", SqlDbType.BigInt).Value = Val(TxtIdDocumento.Text)
            cmd.Parameters.Add("@CodProd", SqlDbType.VarChar, 30).Value = Cod_ProyGrilla.Text
            cmd.Parameters.Add("@idrec", SqlDbType.BigInt).Value = Val(TxtIdRec.Text)
            cmd.Parameters.Add("@NombreProd", SqlDbType.VarChar, 100).Value = TxtNombre.Text
            cmd.Parameters.Add("@UniProd", SqlDbType.VarChar, 20).Value = TxtUnidad.Text
            cmd.Parameters.Add("@Precio", SqlDbType.Money).Value = Val(txtPrecio.Text)
            cmd.Parameters.Add("@Descuento", SqlDbType.Money).Value = Val(TxtDescuento.Text)
            cmd.Parameters.Add("@Ubicacion", SqlDbType.VarChar, 20).Value = txtUbicacion.Text
            cmd.Parameters.Add("@MtTerreno", SqlDbType.Float).Value = Val(txtTerreno.Text)
            cmd.Parameters.Add("@MtConstruido", SqlDbType.Float).Value = Val(txtConstruido.Text)
            ' .Date drops the time part of the picker's value.
            cmd.Parameters.Add("@FechaEntrega", SqlDbType.DateTime).Value = txtFechaEntrega.Value.Date
            cmd.Parameters.Add("@Rol", SqlDbType.VarChar, 100).Value = TxtNroRol.Text
            cmd.Parameters.Add("@Direccion", SqlDbType.VarChar, 200).Value = TxtDirAsignada.Text
            cmd.Parameters.Add("@Bloqueado", SqlDbType.VarChar, 2).Value = CboBloqueo.Text
            cmd.Parameters.Add("@CampoTexto1", SqlDbType.VarChar, 100).Value = TxtTexto1.Text
            cmd.Parameters.Add("@CampoTexto2", SqlDbType.VarChar, 100).Value = TxtTexto2.Text
            cmd.Parameters.Add("@CampoTexto3", SqlDbType.VarChar, 100).Value = TxtTexto3.Text
            cmd.Parameters.Add("@CampoTexto4", SqlDbType.VarChar, 100).Value = TxtTexto4.Text
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            ' On failure the panel keeps its values so the save can be retried.
            Exit Sub
        End Try
        ' After a save the panel is reset for a new unit, and the grid and totals are read again.
        btnNuevoProyDet_Click(btnNuevoProyDet, EventArgs.Empty)
        LlenaGrillaContactos()
        total()
    End Sub


    ' Price lists of the project (VIListaPrecioCab, its lines VIListaPrecioDet: a price and a
    ' discount for each unit).
    Private Sub Llena_ListasPrecios()
        Dim DT As New DataTable
        Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_VIListaPrecioCab_Buscar @Cliente,@Empresa,@IdProy", Conn)
        AgregaParametro(DA.SelectCommand, "@Cliente", VELTEVIK_Cliente)
        AgregaParametro(DA.SelectCommand, "@Empresa", VELTEVIK_Empresa)
        AgregaParametro(DA.SelectCommand, "@IdProy", Val(TxtIdDocumento.Text))
        Try
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' Or evaluates both tests; without either column, for example after a failed query, both
        ' combos keep their earlier lists.
        If Not DT.Columns.Contains("IdCab") Or Not DT.Columns.Contains("Nombre") Then Exit Sub
        ' Each combo gets its own copy, because two controls bound to the same table share one
        ' position and choosing in one would move the other.
        For Each Combo As ComboBox In New ComboBox() {cmbListaPrecios, cmbListaPreciosActual}
            ' The source is dropped and the members are set before rebinding, so SelectedValue is
            ' an IdCab rather than a DataRowView when the change events run on binding.
            Combo.DataSource = Nothing
            Combo.DisplayMember = "Nombre"
            Combo.ValueMember = "IdCab"
            Combo.DataSource = DT.Copy
        Next
    End Sub

    ''' <summary>
    ''' Returns the lines of one list; on error a message is shown and an empty table is returned.
    ''' </summary>
    Private Function Lineas_ListaPrecio(ByVal IdCab As Long) As DataTable
        Dim DT As New DataTable
        Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_VIListaPrecioDet_Buscar @IdCab", Conn)
        AgregaParametro(DA.SelectCommand, "@IdCab", IdCab)
        Try
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        Return DT
    End Function

    Private Function Lista_Elegida(ByVal Combo As ComboBox) As Long
        ' Returns 0 when nothing is chosen or when SelectedValue is still the row object before
        ' ValueMember applies; a chosen IdCab of 7 returns 7.
        If Combo.SelectedIndex < 0 OrElse Combo.SelectedValue Is Nothing OrElse TypeOf Combo.SelectedValue Is DataRowView Then Return 0
        Return Val(Combo.SelectedValue & "")
    End Function

    ''' <summary>
    ''' The lines of the list chosen, to see, export or delete.
    ''' </summary>
    Private Sub cmbListaPreciosActual_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbListaPreciosActual.SelectedIndexChanged
        Dim IdCab As Long = Lista_Elegida(cmbListaPreciosActual)
        TxtIdCab.Text = IdCab
        ' With no list chosen, an empty table is bound and no query runs.
        Dim DT As DataTable = If(IdCab = 0, New DataTable, Lineas_ListaPrecio(IdCab))
        DGVDetalle.AutoGenerateColumns = False
        DGVDetalle.DataSource = DT
        ' Grilla shares the lines table and is what the price-list export writes.
        Grilla.DataSource = DT
    End Sub

    ''' <summary>
    ''' A list must be chosen to apply it.
    ''' </summary>
    Private Sub cmbListaPrecios_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbListaPrecios.SelectedIndexChanged
        ' Keeps the apply button off until a real list is chosen.
        ButtonAplicarLista.Enabled = (Lista_Elegida(cmbListaPrecios) <> 0)
    End Sub

    Private Sub ButtonConsultaListaPrecios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConsultaListaPrecios.Click
        Llena_ListasPrecios()
    End Sub

    ''' <summary>
    ''' The units take the price and discount of their line in the list chosen
    ''' (TORVEREX_VIProyectoDet_ActualizaListaPrecio, as the discount button does), and the list
    ''' becomes the active one.
    ''' </summary>
    Private Sub ButtonAplicarLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAplicarLista.Click
        Dim IdCab As Long = Lista_Elegida(cmbListaPrecios)
        If IdCab = 0 Then
            MsgBox("Debe seleccionar una Lista de Precios.")
            Exit Sub
        End If
        Dim DT As DataTable = Lineas_ListaPrecio(IdCab)
        ' IdProyDet1 is used when the lines carry it, otherwise IdProyDet; with neither, nothing
        ' is applied.
        Dim Campo As String = IIf(DT.Columns.Contains("IdProyDet1"), "IdProyDet1", "IdProyDet")
        If Not DT.Columns.Contains(Campo) Then Exit Sub
        Try
            Abre_Coneccion(False)
            ' One update per line of the list; a failure ends the loop, and lines sent before it
            ' stay applied.
            For Each Fila As DataRow In DT.Rows
                Dim cmd As New SqlCommand("TORVEREX_VIProyectoDet_ActualizaListaPrecio", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdProyDet", SqlDbType.Int).Value = Val(Fila(Campo) & "")
                ' A missing price or discount column sends 0.
                cmd.Parameters.Add("@Precio", SqlDbType.Money).Value = Val(If(DT.Columns.Contains("PrecioLista"), Fila("PrecioLista") & "", "0"))
                cmd.Parameters.Add("@Descuento", SqlDbType.Money).Value = Val(If(DT.Columns.Contains("DescuentoLista"), Fila("DescuentoLista") & "", "0"))
                cmd.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.Message.ToString)
        End Try
        txtListaPrecioActiva.Text = cmbListaPrecios.Text
        LlenaGrillaContactos()
        total()
    End Sub

    Private Sub ButtonEliminarListaPrecio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarListaPrecio.Click
        ' The list is chosen in cmbListaPreciosActual, the same combo that shows its lines.
        Dim IdCab As Long = Lista_Elegida(cmbListaPreciosActual)
        If IdCab = 0 Then
            MsgBox("Debe seleccionar una Lista de Precios.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VIListaPrecioCab_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdCab", SqlDbType.BigInt).Value = IdCab
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Both combos are rebuilt so the deleted list no longer appears.
        Llena_ListasPrecios()
    End Sub

    Private Sub ButtonExportarListaPrecio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportarListaPrecio.Click
        ' Same pattern as the detail export: a cancelled dialog leaves "" and nothing is written.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Try
                Exportador.Export(Grilla, SaveFile.FileName)
                MsgBox("Exportacion completa", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A text file chosen: a first line of column names (those of the grids) and a line per row,
    ''' separated by ";" (or "," when the first line has no ";"). Nothing when none is chosen.
    ''' </summary>
    Private Function Lee_Archivo() As DataTable
        Dim Dialogo As New OpenFileDialog
        ' A cancelled dialog or a missing file returns Nothing, and the callers stop.
        If Dialogo.ShowDialog() <> DialogResult.OK OrElse Not IO.File.Exists(Dialogo.FileName) Then Return Nothing
        Dim DT As New DataTable
        Try
            ' Only the first line decides: "CodProd;PrecioLista" gives ";" and
            ' "CodProd,PrecioLista" gives ",". An empty file makes First throw, which shows a
            ' message and returns Nothing.
            Dim Separador As String = IIf(IO.File.ReadLines(Dialogo.FileName).First().Contains(";"), ";", ",")
            ' The text is read in the system's default encoding.
            Using Lector As New FileIO.TextFieldParser(Dialogo.FileName, System.Text.Encoding.Default)
                Lector.TextFieldType = FileIO.FieldType.Delimited
                Lector.SetDelimiters(Separador)
                ' The first record gives the column names, trimmed; a repeated name makes
                ' Columns.Add throw, which shows a message and returns Nothing.
                For Each Columna As String In Lector.ReadFields()
                    DT.Columns.Add(Columna.Trim)
                Next
                While Not Lector.EndOfData
                    Dim Campos() As String = Lector.ReadFields()
                    Dim Fila As DataRow = DT.NewRow()
                    ' Math.Min fits each line to the columns: with 3 columns, a line of 2 fields
                    ' leaves the third DBNull, and a line of 5 drops the last two.
                    For i As Integer = 0 To Math.Min(Campos.Length, DT.Columns.Count) - 1
                        Fila(i) = Campos(i).Trim
                    Next
                    DT.Rows.Add(Fila)
                End While
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' Returns "" for a column the file lacks, and DBNull also turns into "" through ToString.
    ''' </summary>
    Private Function Dato(ByVal Fila As DataRow, ByVal Columna As String) As String
        If Not Fila.Table.Columns.Contains(Columna) Then Return ""
        Return Fila(Columna).ToString
    End Function

    ''' <summary>
    ''' Units read from a file (columns of the units grid) are added to the project.
    ''' </summary>
    Private Sub ButtonImportaDetalleProyecto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaDetalleProyecto.Click
        If Val(TxtIdDocumento.Text) = 0 Then
            MsgBox("Debe grabar el proyecto primero.")
            Exit Sub
        End If
        Dim DT As DataTable = Lee_Archivo()
        If DT Is Nothing Then Exit Sub
        Dim n As Integer = 0
        Try
            Abre_Coneccion(False)
            For Each Fila As DataRow In DT.Rows
                ' Rows with no product name are skipped and are not counted.
                If Dato(Fila, "NombreProd").Trim = "" Then Continue For
                Dim cmd As New SqlCommand("TORVEREX_VIProyectoDet_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                ' Each row is sent with id 0, so every imported row becomes a new line, even when
                ' an identical unit already exists.
                cmd.Parameters.Add("@IdProyDet", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@IdProy", SqlDbType.BigInt).Value = Val(TxtIdDocumento.Text)
                cmd.Parameters.Add("@CodProd", SqlDbType.VarChar, 30).Value = Dato(Fila, "CodProd")
                cmd.Parameters.Add("@idrec", SqlDbType.BigInt).Value = Val(Dato(Fila, "idrec"))
                cmd.Parameters.Add("@NombreProd", SqlDbType.VarChar, 100).Value = Dato(Fila, "NombreProd")
                cmd.Parameters.Add("@UniProd", SqlDbType.VarChar, 20).Value = Dato(Fila, "UniProd")
                cmd.Parameters.Add("@Precio", SqlDbType.Money).Value = Val(Dato(Fila, "Precio"))
                cmd.Parameters.Add("@Descuento", SqlDbType.Money).Value = Val(Dato(Fila, "Descuento"))
                cmd.Parameters.Add("@Ubicacion", SqlDbType.VarChar, 20).Value = Dato(Fila, "Ubicacion")
                cmd.Parameters.Add("@MtTerreno", SqlDbType.Float).Value = Val(Dato(Fila, "MtTerreno"))
                cmd.Parameters.Add("@MtConstruido", SqlDbType.Float).Value = Val(Dato(Fila, "MtConstruido"))
                cmd.Parameters.Add("@Rol", SqlDbType.VarChar, 100).Value = Dato(Fila, "Rol")
                cmd.Parameters.Add("@Direccion", SqlDbType.VarChar, 200).Value = Dato(Fila, "Direccion")
                cmd.ExecuteNonQuery()
                n = n + 1
            Next
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' The count covers rows sent before any failure, so after an error it shows how many were
        ' saved.
        MsgBox(n & " registros importados.")
        LlenaGrillaContactos()
        total()
    End Sub

    ''' <summary>
    ''' A price list read from a file (a line per unit: IdProyDet or CodProd, PrecioLista and
    ''' DescuentoLista) is saved under the name given.
    ''' </summary>
    Private Sub ButtonImportaListaPrecios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaListaPrecios.Click
        If Val(TxtIdDocumento.Text) = 0 Then
            MsgBox("Debe grabar el proyecto primero.")
            Exit Sub
        End If
        Dim DT As DataTable = Lee_Archivo()
        If DT Is Nothing Then Exit Sub
        Dim Nombre As String = InputBox("Nombre de la Lista de Precios", "Lista de Precios")
        ' A cancelled InputBox returns "", so no list is created.
        If Nombre.Trim = "" Then Exit Sub
        ' Units of the project by their code, for lines that give the code only.
        Dim Unidades As New Dictionary(Of String, Long)
        Dim DTU As DataTable = TryCast(DGVContactos.DataSource, DataTable)
        If DTU IsNot Nothing AndAlso DTU.Columns.Contains("CodProd") AndAlso DTU.Columns.Contains("IdProyDet") Then
            For Each U As DataRow In DTU.Rows
                ' Assigning by key keeps the last unit for a repeated code: units 10 and 11 both
                ' coded "A-1" map "A-1" to 11. The map is built from the units grid as currently
                ' loaded.
                Unidades(U("CodProd") & "") = Val(U("IdProyDet") & "")
            Next
        End If
        Try
            Abre_Coneccion(False)
            Dim cab As New SqlCommand("TORVEREX_VIListaPrecioCab_Grabar", Conn)
            cab.CommandType = CommandType.StoredProcedure
            cab.Parameters.Add("@IdCab", SqlDbType.BigInt).Value = 0
            cab.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cab.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cab.Parameters.Add("@IdProy", SqlDbType.BigInt).Value = Val(TxtIdDocumento.Text)
            cab.Parameters.Add("@Nombre", SqlDbType.VarChar, 100).Value = Nombre
            ' The header's new id is the first value the procedure returns; a null result gives 0.
            Dim IdCab As Long = Val(cab.ExecuteScalar() & "")
            For Each Fila As DataRow In DT.Rows
                Dim IdProyDet As Long = Val(Dato(Fila, "IdProyDet"))
                ' And evaluates both parts; an id in the file wins, otherwise the code is looked
                ' up exactly (case-sensitive): IdProyDet "" with CodProd "A-1" gives 11. Lines
                ' matching neither are skipped.
                If IdProyDet = 0 And Unidades.ContainsKey(Dato(Fila, "CodProd")) Then IdProyDet = Unidades(Dato(Fila, "CodProd"))
                If IdProyDet = 0 Then Continue For
                Dim det As New SqlCommand("TORVEREX_VIListaPrecioDet_Grabar", Conn)
                det.CommandType = CommandType.StoredProcedure
                det.Parameters.Add("@IdDet", SqlDbType.BigInt).Value = 0
                det.Parameters.Add("@IdCab", SqlDbType.BigInt).Value = IdCab
                det.Parameters.Add("@IdProyDet", SqlDbType.BigInt).Value = IdProyDet
                det.Parameters.Add("@CodProd", SqlDbType.VarChar, 30).Value = Dato(Fila, "CodProd")
                det.Parameters.Add("@PrecioLista", SqlDbType.Money).Value = Val(Dato(Fila, "PrecioLista"))
                det.Parameters.Add("@DescuentoLista", SqlDbType.Money).Value = Val(Dato(Fila, "DescuentoLista"))
                det.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Both combos are rebuilt so the imported list can be chosen.
        Llena_ListasPrecios()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub cboGlosaPie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGlosaPie.SelectedIndexChanged

    End Sub

End Class
