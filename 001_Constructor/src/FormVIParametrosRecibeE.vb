' Edits one contract header and the two grids that hang off it. On load it takes the contract id,
' term type and other header values from the shared VELTEVIK_ values, reads the header through a
' stored procedure, and fills a parameter grid and a variable-value grid, both filtered by client,
' company, state and type. Saving writes the header, takes back the contract id the procedure
' returns, writes type-dependent dates into RemFicha, and then runs a further procedure with that
' id and type. Each database step opens and closes the shared Conn around its own command, and
' KeyBuscar and KeyBuscar2 remember the last touched row of each grid so later reloads return to
' it. Option Compare Text makes every string comparison here case-insensitive, including the
' checks of the combo text against the aComboTipoContratos entries.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIParametrosRecibeE
    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual on load; Nuevo sets it to "Nuevo".
    ''' </summary>
    Public MOD_AccionActual As String

    Public wid As Long
    ''' <summary>
    ''' Idcontdet of the last parameter row opened, printed or cleared; BuscarGrillaDatos scrolls
    ''' back to it, and 0 means no row.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' CodVar of the last variable whose value was saved; buscar reselects that row after
    ''' reloading.
    ''' </summary>
    Public KeyBuscar2 As String

    'INICIA TODO

    Private Sub FormVIParametrosRecibeE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual

        TxtNficha.Text = VELTEVIK_LlaveActual2 'Nombre del Contrato
        TxtIdContrato.Text = VELTEVIK_LlaveActual 'Primera Llave=IdContrato
        TxtNombreCompleto.Text = VELTEVIK_LlaveActual3 'Tipo del Contrato

        ' Set before Inicia_campos, because definevista_Fechas reads this term type to decide
        ' whether the due-date picker is shown.
        ComboTipoPlazoContrato.Text = VELTEVIK_LlaveActual4

        ' 0 means no row to reselect, so the first BuscarGrillaDatos leaves the grid at its first
        ' row.
        KeyBuscar = 0

        ' Combos are filled before the header is read, and the header is read before the grids, so
        ' the type text that the header sets is already in place as the @Tipo filter of both grid
        ' queries.
        Inicia_campos()
        Inicia_Usuario()
        Llena_CamposCabeza()
        BuscarGrillaDatos()
        buscar()
    End Sub

    Private Sub Inicia_campos()

        DGVBuscar.MultiSelect = False

        Comboestado.Items.Clear()
        Comboestado.Items.Add(aComboVigente(0))
        Comboestado.Items.Add(aComboVigente(1))
        ' Comboestado's text is the @Estado filter of both grid queries and starts at
        ' aComboVigente(0).
        Comboestado.SelectedIndex = 0

        CombotipoContrato.Items.Clear()
        CombotipoContrato.Items.Add(aComboTipoContratos(0))
        CombotipoContrato.Items.Add(aComboTipoContratos(1))
        CombotipoContrato.Items.Add(aComboTipoContratos(2))
        ' Setting SelectedIndex raises TextChanged, which already runs definevista_Fechas; the
        ' explicit call below runs it again.
        CombotipoContrato.SelectedIndex = 0

        DGVBuscar.MultiSelect = False

        definevista_Fechas()
    End Sub

    ''' <summary>
    ''' n picks the mode: 1 for a new header with the type selectable, 2 for editing with the type
    ''' locked, 3 for viewing after load or save. Any other value leaves the controls as they are.
    ''' Nuevo and Editar are enabled only when Valida_Usuario returns True for "D1" with 2 and 3
    ''' respectively.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then '****Activa Nuevo *******

            PanelCabeza.Enabled = True 'TxtNficha
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = False
            CombotipoContrato.Enabled = True

        ElseIf n = 2 Then '****Activa Editar *******


            PanelCabeza.Enabled = True ' TxtNficha
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("D1", 2)
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = True
            CombotipoContrato.Enabled = False

        ElseIf n = 3 Then
            PanelCabeza.Enabled = False 'Por defecto 
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("D1", 2)
            ButtonEditar.Enabled = Valida_Usuario("D1", 3)
            ButtonImprimir.Enabled = True
            CombotipoContrato.Enabled = False
        End If
    End Sub

    Private Sub Inicia_Usuario()
    End Sub

    Private Sub Llena_CamposCabeza()
        Dim ds As New DataSet
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand
        ' With no contract id (a new header, or empty or non-numeric text, which Val turns into 0)
        ' nothing is read and the fields keep their current text.
        If Val(TxtIdContrato.Text) = 0 Then
            Exit Sub
        End If
        Abre_Coneccion(False)
        cmd = New SqlCommand()
        ' The id is appended as the number Val returns, so text "57" yields the procedure name
        ' followed by 57.
        cmd.CommandText = System.String.Format("TORVEREX_RemContratoCabeza_Editar " & Val(TxtIdContrato.Text))
        cmd.Connection = Conn
        dr = cmd.ExecuteReader()
        ' Only the first returned row is used; with no row the fields keep their values. Each null
        ' column becomes 0 or an empty string instead of DBNull.
        If dr.Read Then
            TxtIdContrato.Text = IIf(DBNull.Value.Equals(dr("IdContrato")), 0, dr("IdContrato"))
            TxtNficha.Text = IIf(DBNull.Value.Equals(dr("Nficha")), "", dr("nficha"))
            txtDescripcion.Text = IIf(DBNull.Value.Equals(dr("descripcion")), "", dr("descripcion"))
            CombotipoContrato.Text = IIf(DBNull.Value.Equals(dr("tipoContrato")), "", dr("tipoContrato"))
            DTPFecha.Text = IIf(DBNull.Value.Equals(dr("Fecha")), "", dr("Fecha"))
            DTPFechaVcto.Text = IIf(DBNull.Value.Equals(dr("FechaVcto")), "", dr("FechaVcto"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub BuscarGrillaDatos()

        Dim wsql As String

        Abre_Coneccion(False)
        ' The contract id is placed in the command text; client, company, state and type go as
        ' named parameters, with an empty string when a combo is blank.
        wsql = "exec TORVEREX_VIParametrosRecibe_Buscar @Cliente,@Empresa," & Val(TxtIdContrato.Text)
        wsql = wsql & ",@Estado"
        wsql = wsql & ",@Tipo"

        Dim da As New SqlDataAdapter(wsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Estado", IIf(Comboestado.Text <> "", Comboestado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(CombotipoContrato.Text <> "", CombotipoContrato.Text, ""))
        Dim bs As New BindingSource()
        Dim dt As New DataTable()

        da.Fill(dt)
        bs.DataSource = dt
        ' The grid is bound to the DataTable itself unless a row must be reselected; then it is
        ' rebound to the BindingSource so that Position applies.
        DGVBuscar.DataSource = bs.DataSource
        Cierra_Coneccion()

        If KeyBuscar <> 0 Then
            Dim index As Integer
            ' Find returns the index of the first row whose Idcontdet equals KeyBuscar, or -1, in
            ' which case the grid is not scrolled.
            index = bs.Find("Idcontdet", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = index
            End If
        End If
    End Sub

    Private Sub grabar()

        Try
            Abre_Coneccion(False)

            Dim miComando As New SqlCommand("TORVEREX_RemContratoCabeza_Grabar", Conn)

            miComando.CommandType = CommandType.StoredProcedure

            Dim Param1 As New SqlParameter("@idContrato", SqlDbType.BigInt)
            Param1.Value = Val(TxtIdContrato.Text)
            miComando.Parameters.Add(Param1)

            Dim Param2 As New SqlParameter("@NFicha", SqlDbType.BigInt)
            ' NFicha is sent as a number via Val, so non-numeric text becomes 0.
            Param2.Value = Val(TxtNficha.Text)
            miComando.Parameters.Add(Param2)

            Dim Param3 As New SqlParameter("@descripcion", SqlDbType.VarChar, 300)
            Param3.Value = txtDescripcion.Text
            miComando.Parameters.Add(Param3)

            Dim Param4 As New SqlParameter("@TipoContrato", SqlDbType.VarChar, 20)
            Param4.Value = CombotipoContrato.Text
            miComando.Parameters.Add(Param4)

            ' Both dates are sent as the pickers' display text, not as date values.
            Dim Param5 As New SqlParameter("@Fecha", SqlDbType.VarChar, 20)
            Param5.Value = DTPFecha.Text
            miComando.Parameters.Add(Param5)

            Dim Param6 As New SqlParameter("@FechaVcto", SqlDbType.VarChar, 20)
            Param6.Value = DTPFechaVcto.Text
            miComando.Parameters.Add(Param6)

            Dim param As New SqlParameter("@IdContratoAct", SqlDbType.BigInt)
            param.Direction = ParameterDirection.Output
            miComando.Parameters.Add(param)

            miComando.ExecuteReader()

            Cierra_Coneccion()

            ' From here TxtIdContrato holds the id returned by the procedure, so Grabar_Fechas,
            ' the reloads and the later actualizar use the saved contract.
            TxtIdContrato.Text = param.Value

            Grabar_Fechas()

            Activa_Campos(3)

            BuscarGrillaDatos()
            buscar()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fits the date labels and the due-date picker to the contract type. Example: with type
    ''' aComboTipoContratos(1) and term aComboTipoPlazoContrato(0), the first label reads "Fecha
    ''' Renovación" and the due-date picker appears with a note; with any other term it is hidden.
    ''' Type text matching none of the three entries leaves the controls unchanged.
    ''' </summary>
    Private Sub definevista_Fechas()

        If CombotipoContrato.Text = aComboTipoContratos(0) Then
            LabelFecha.Text = "Fecha Inicio Contrato"
            ' Visible is Boolean; 1 converts to True and 0 to False.
            LabelFecha.Visible = 1

            If ComboTipoPlazoContrato.Text = aComboTipoPlazoContrato(0) Then
                LabelFvcto.Text = "Fecha Vencimiento Contrato"
                LabelFvcto.Visible = 1
                Labeltext.Visible = 0
                DTPFechaVcto.Visible = 1
            Else
                LabelFvcto.Visible = 0
                LabelFecha.Visible = 1
                Labeltext.Visible = 0
                DTPFechaVcto.Visible = 0
            End If

        ElseIf CombotipoContrato.Text = aComboTipoContratos(1) Then
            LabelFecha.Text = "Fecha Renovación"
            If ComboTipoPlazoContrato.Text = aComboTipoPlazoContrato(0) Then
                LabelFvcto.Text = "Fecha Vencimiento Contrato"
                LabelFvcto.Visible = 1
                Labeltext.Text = "En caso de ser una renovación del Plazo del contrato, debe llenar fecha Vcto. Contrato:"
                Labeltext.Visible = 1
                DTPFechaVcto.Visible = 1
            Else
                LabelFvcto.Visible = 0
                Labeltext.Visible = 0
                DTPFechaVcto.Visible = 0
            End If
        ElseIf CombotipoContrato.Text = aComboTipoContratos(2) Then 'Porque sabemos que está a Plazo
            LabelFecha.Text = "Fecha Finiquito"
            LabelFvcto.Visible = 0
            Labeltext.Visible = 0
            DTPFechaVcto.Visible = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes one date into the RemFicha row for this client, company and Nficha: n=1 sets
    ''' FInicioContra, n=2 FContratoVig, n=3 FTermContrato. Its only caller, the overload without
    ''' arguments, passes only 1, 2 or 3.
    ''' </summary>
    Private Sub Grabar_Fechas(ByVal wfecha As Date, ByVal n As Integer)

        Abre_Coneccion(False)
        Dim cmd As SqlCommand
        cmd = New SqlCommand()

        If n = 1 Then
            ' wfecha is joined into the SQL as text in the current culture's date format, and
            ' convert style 103 then reads that text as day/month/year.
            cmd.CommandText = System.String.Format("Update RemFicha set FInicioContra= convert(datetime, '" & wfecha & "', 103) where Cliente = @Cliente and Empresa = @Empresa and Nficha = @NFicha")
        ElseIf n = 2 Then
            cmd.CommandText = System.String.Format("Update RemFicha set FContratoVig=convert(datetime, '" & wfecha & "', 103) where Cliente = @Cliente and Empresa = @Empresa and Nficha = @NFicha")
        ElseIf n = 3 Then
            cmd.CommandText = System.String.Format("Update RemFicha set FTermContrato=convert(datetime, '" & wfecha & "', 103) where Cliente = @Cliente and Empresa = @Empresa and Nficha = @NFicha")
        End If
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Nficha is passed here as the text box text, while grabar sends it as a number.
        cmd.Parameters.AddWithValue("@NFicha", TxtNficha.Text)

        cmd.Connection = Conn
        cmd.ExecuteNonQuery()

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Loads DGVBuscarV with the same filters as BuscarGrillaDatos but from a different procedure,
    ''' then reselects the row whose CodVar equals KeyBuscar2.
    ''' </summary>
    Private Sub buscar()
        Abre_Coneccion(False)
        Dim wsql As String
        wsql = "exec TORVEREX_RemContratoDetalleValorVar_Buscar @Cliente,@Empresa," & Val(TxtIdContrato.Text)
        wsql = wsql & ",@Estado"
        wsql = wsql & ",@Tipo"

        Dim da As New SqlDataAdapter(wsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Estado", IIf(Comboestado.Text <> "", Comboestado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Tipo", IIf(CombotipoContrato.Text <> "", CombotipoContrato.Text, ""))
        Dim bs As New BindingSource()
        Dim dt As New DataTable()

        da.Fill(dt)
        bs.DataSource = dt
        DGVBuscarV.DataSource = bs.DataSource
        Cierra_Coneccion()

        ' KeyBuscar2 starts as Nothing, which VB compares as equal to "", so no row is reselected
        ' until a value has been saved.
        If KeyBuscar2 <> "" Then
            Dim index As String
            index = bs.Find("CodVar", KeyBuscar2)
            bs.Position = index
            DGVBuscarV.DataSource = bs
            If index >= 0 Then
                DGVBuscarV.FirstDisplayedScrollingRowIndex = index
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks which RemFicha dates to write from the type and term. Example: type
    ''' aComboTipoContratos(0) with term aComboTipoPlazoContrato(0) writes DTPFecha to FInicioContra
    ''' and FContratoVig and DTPFechaVcto to FTermContrato, three separate updates; type
    ''' aComboTipoContratos(2) writes only DTPFecha to FTermContrato. A type matching none writes
    ''' nothing.
    ''' </summary>
    Private Sub Grabar_Fechas()

        If CombotipoContrato.Text = aComboTipoContratos(0) Then
            Grabar_Fechas(DTPFecha.Value, 1)
            Grabar_Fechas(DTPFecha.Value, 2)
            If ComboTipoPlazoContrato.Text = aComboTipoPlazoContrato(0) Then
                Grabar_Fechas(DTPFechaVcto.Value, 3)
            End If
        ElseIf CombotipoContrato.Text = aComboTipoContratos(1) Then
            Grabar_Fechas(DTPFecha.Value, 2)
            If ComboTipoPlazoContrato.Text = aComboTipoPlazoContrato(0) Then
                Grabar_Fechas(DTPFechaVcto.Value, 3)
            End If
        ElseIf CombotipoContrato.Text = aComboTipoContratos(2) Then
            Grabar_Fechas(DTPFecha.Value, 3)
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' With id 0, Llena_CamposCabeza below returns without reading, and grabar later sends
        ' @idContrato 0.
        TxtIdContrato.Text = 0
        MOD_AccionActual = "Nuevo"

        ' Resets the state and type combos to their first entries, which also redraws the date
        ' fields.
        Inicia_campos()
        Llena_CamposCabeza()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' Opens the report form for the selected row, then reloads DGVBuscar, which scrolls back
        ' to that row through KeyBuscar.
        Dim f As New FormBRemInformes

        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        ' A current cell that is not selected counts as no selection.
        If DGVBuscar.CurrentCell.Selected Then
            KeyBuscar = DGVBuscar.Item("IdContdet", DGVBuscar.CurrentCell.RowIndex).Value

            'Aqui llama a editar
            VELTEVIK_AccionActual = "Editar"

            ' The report form receives the contract type through VELTEVIK_LlaveActual, not a row id.
            VELTEVIK_LlaveActual = CombotipoContrato.Text

            f.ShowDialog()
            BuscarGrillaDatos()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' A blank type is the only check made before saving.
        If CombotipoContrato.Text = "" Then
            MsgBox("Debe llenar Tipo.")
            Exit Sub
        End If

        Dim B As Boolean
        ' B is always True here, so grabar and then actualizar always run; grabar handles its own
        ' errors, so actualizar runs even when the save failed.
        B = 1

        If B = True Then
            grabar()
            actualizar()
        End If
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Editar_Grilla()
    End Sub

    ''' <summary>
    ''' Clears the value of the selected parameter row through TORVEREX_VIParametrosRecibe_Limpiar
    ''' after a Yes/No prompt, then rereads the header and reloads the parameter grid, with
    ''' KeyBuscar keeping that row in view.
    ''' </summary>
    Private Sub ButtonElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElim.Click

        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        If DGVBuscar.CurrentCell.Selected Then
            KeyBuscar = DGVBuscar.Item("IdContdet", DGVBuscar.CurrentCell.RowIndex).Value
            ' Answering No leaves before any connection is opened.
            If MsgBox("¿ Esta seguro de Limpiar el Valor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


            Abre_Coneccion(False)
            Dim miComando As New SqlCommand("TORVEREX_VIParametrosRecibe_Limpiar", Conn)
            miComando.CommandType = CommandType.StoredProcedure


            Dim Param1 As New SqlParameter("@idContDet", SqlDbType.BigInt)
            Param1.Value = DGVBuscar.Item("IdContdet", DGVBuscar.CurrentCell.RowIndex).Value
            miComando.Parameters.Add(Param1)

            ' Only the procedure call is guarded: an error is shown, and the connection is still
            ' closed and the reloads still run.
            Try
                miComando.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Cierra_Coneccion()

            Llena_CamposCabeza()
            BuscarGrillaDatos()

        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        actualizar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar_Grilla()
    End Sub

    ' While a value is saved and the list reloaded: the reload commits the cell again (Mono), which is not saved twice.
    Private Grabando As Boolean

    ''' <summary>
    ''' Saves a variable value as soon as a cell in column 8 of DGVBuscarV changes, using the row's
    ''' IdCondet, idcontrato2, CodVar and Valor2 cells. Column 8 is matched by position, so the
    ''' trigger depends on the column order of the procedure's result.
    ''' </summary>
    Private Sub DGVBuscarV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscarV.CellValueChanged
        If e.ColumnIndex = 8 Then
            If IsNothing(DGVBuscarV.CurrentCell) Then Exit Sub

            If DGVBuscarV.CurrentCell.Selected And Not Grabando Then
                Grabando = True
                ' Stored so that the buscar below reselects the same variable.
                KeyBuscar2 = DGVBuscarV.Item("CodVar", DGVBuscarV.CurrentCell.RowIndex).Value

                Try
                    Abre_Coneccion(False)

                    Dim miComando As New SqlCommand("TORVEREX_RemContratoDetalleValorVar_Grabar", Conn)
                    miComando.CommandType = CommandType.StoredProcedure

                    Dim Param1 As New SqlParameter("@IdContDet", SqlDbType.BigInt)
                    Param1.Value = Val(DGVBuscarV.Item("IdCondet", DGVBuscarV.CurrentCell.RowIndex).Value)
                    miComando.Parameters.Add(Param1)

                    Dim Param2 As New SqlParameter("@IdContrato", SqlDbType.BigInt)
                    Param2.Value = Val(DGVBuscarV.Item("idcontrato2", DGVBuscarV.CurrentCell.RowIndex).Value)
                    miComando.Parameters.Add(Param2)


                    Dim Param4 As New SqlParameter("@Codvar", SqlDbType.VarChar, 5)
                    Param4.Value = DGVBuscarV.Item("CodVar", DGVBuscarV.CurrentCell.RowIndex).Value
                    miComando.Parameters.Add(Param4)

                    Dim Param5 As New SqlParameter("@Valor", SqlDbType.Money)
                    ' CDbl fails on an empty or non-numeric value; the exception is shown and
                    ' nothing is saved.
                    Param5.Value = CDbl(DGVBuscarV.Item("Valor2", DGVBuscarV.CurrentCell.RowIndex).Value)
                    miComando.Parameters.Add(Param5)

                    miComando.ExecuteReader()
                    Cierra_Coneccion()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                ' The reload runs whether or not the save succeeded, so the grid again shows the
                ' stored value.
                buscar()
                Grabando = False

            End If

        End If
    End Sub
    ''' <summary>
    ''' Keeps the date fields in step with the type, whether the user, Inicia_campos or the header
    ''' read changes it.
    ''' </summary>
    Private Sub CombotipoContrato_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombotipoContrato.TextChanged
        definevista_Fechas()
    End Sub

    ''' <summary>
    ''' Used by the Edit button and by a double click on DGVBuscar. Opens the edit dialog modally
    ''' for the selected row, then reloads only DGVBuscar, which returns to the row through
    ''' KeyBuscar.
    ''' </summary>
    Private Sub Editar_Grilla()
        Dim f As New FormVIParametrosRecibeEdit
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        If DGVBuscar.CurrentCell.Selected Then

            KeyBuscar = DGVBuscar.Item("IdContdet", DGVBuscar.CurrentCell.RowIndex).Value

            'Aqui llama a editar

            VELTEVIK_AccionActual = "Editar"

            ' Row values travel to the edit dialog through the shared VELTEVIK_ keys, set before
            ' ShowDialog. They overwrite what this form read on Load, which is not read again.
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdContdet", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_LlaveActual2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_LlaveActual3 = DGVBuscar.Item("TipoDato", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_LlaveActual4 = DGVBuscar.Item("IdParametro", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_LlaveActual5 = DGVBuscar.Item("IdContrato", DGVBuscar.CurrentCell.RowIndex).Value

            f.ShowDialog()
            BuscarGrillaDatos()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub actualizar()
        Try
            Abre_Coneccion(False)
            Dim miComando As New SqlCommand("TORVEREX_VIParametrosRecibe_Actualizar", Conn)
            miComando.CommandType = CommandType.StoredProcedure

            Dim Param1 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            Param1.Value = VELTEVIK_Cliente
            miComando.Parameters.Add(Param1)

            Dim Param2 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            Param2.Value = VELTEVIK_Empresa
            miComando.Parameters.Add(Param2)


            Dim Param4 As New SqlParameter("@idContrato", SqlDbType.BigInt)
            Param4.Value = Val(TxtIdContrato.Text)
            miComando.Parameters.Add(Param4)

            Dim Param6 As New SqlParameter("@uso", SqlDbType.VarChar, 10)
            Param6.Value = CombotipoContrato.Text
            miComando.Parameters.Add(Param6)

            miComando.ExecuteReader()
            Cierra_Coneccion()

            Activa_Campos(3)

            BuscarGrillaDatos()
            buscar()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
