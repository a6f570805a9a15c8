' Loads, edits and saves one contract: its header, its clause parameters in DGVParam and its
' variable amounts in DGVBuscarV. Load copies the VELTEVIK globals into the fields. It then reads
' the header from TORVEREX_RemContratoCabeza_Editar and fills both grids from their _Buscar
' procedures, which filter on Comboestado and CombotipoContrato. Last, it lists the print
' templates for the type. Saving first runs the header procedure, which returns the contract id
' into TxtIdContrato, and then the parameter procedure, which works on that id; both grids are
' then reloaded. Activa_Campos switches the screen between new (1), editing (2) and read-only (3),
' and KeyBuscar / KeyBuscar2 carry the row to reselect after a reload. Option Compare Text makes
' every string = and <> in the file case-insensitive.
Option Compare Text

''' <summary>
''' Screen for one contract's header, its clause parameters (DGVParam) and its variable amounts
''' (DGVBuscarV). The caller passes the contract and the employee file through the VELTEVIK_LlaveActual
''' globals before opening it.
''' </summary>
Public Class FormERemContrato
    ''' <summary>
    ''' Holds the action passed in VELTEVIK_AccionActual. Nuevo sets it to "Nuevo".
    ''' </summary>
    Public MOD_AccionActual As String
    Public wid As Long
    ''' <summary>
    ''' IdContdet of the DGVParam row that BuscarGrillaDatos reselects after a reload; 0 means no
    ''' row is reselected. Editar_Grilla and ButtonElim_Click set it before they reload.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' CodVar of the DGVBuscarV row that buscar reselects after a reload. While it is still Nothing
    ''' it compares equal to "" in VB, so the first loads do no lookup.
    ''' </summary>
    Public KeyBuscar2 As String
    ''' <summary>
    ''' Employee file id taken from VELTEVIK_LlaveActual5. It goes to DocWord.GenerarDocWord through
    ''' CInt, so a value outside the Integer range throws OverflowException, and it goes to
    ''' FormERemCalculoBase through VELTEVIK_LlaveActual2.
    ''' </summary>
    Public xidficha As Long

    Private Sub FormERemContrato_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private xrut As String
    ''' <summary>
    ''' Set False at the start of grabar and True only after the header procedure has run and the
    ''' returned id has been written. ButtonGrabar_Click runs actualizar only when it is True, so a
    ''' failed header save never triggers the parameter refresh.
    ''' </summary>
    Private grabarOK As Boolean
    Private xano As String
    Private xmes As String

    Private Sub FormERemContrato_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Parametros al iniciar
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtNficha.Text = VELTEVIK_LlaveActual2
        TxtIdContrato.Text = VELTEVIK_LlaveActual 'Clave correlativo contrato
        TxtNombreCompleto.Text = VELTEVIK_LlaveActual3
        ComboTipoPlazoContrato.Text = VELTEVIK_LlaveActual4 'Plazo
        xidficha = VELTEVIK_LlaveActual5
        xrut = VELTEVIK_LlaveActual6
        xano = VELTEVIK_LlaveActual7
        xmes = VELTEVIK_LlaveActual8
        ' Makes the first fill of DGVParam skip the row lookup.
        KeyBuscar = 0
        ' Order matters here. Inicia_campos fills Comboestado before the grid queries read it as
        ' @Estado. Llena_CamposCabeza sets CombotipoContrato before both grids and Llena_Formatos
        ' use it as @Uso. All three loaders key on TxtIdContrato, which was set just above.
        Inicia_campos()
        Inicia_Usuario()
        Llena_CamposCabeza()
        BuscarGrillaDatos()
        buscar()
        Llena_Formatos()

        ' Val turns empty or non-numeric text into 0. A stored contract therefore opens read-only
        ' (3), and id 0 opens in new mode (1), with the type picker on and both grid panels off.
        If Val(TxtIdContrato.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

    End Sub

    ''' <summary>
    ''' Runs only for a nonzero id; with id 0 the header controls keep whatever text they already
    ''' hold. Only the first row returned is used. A null column becomes 0 for the id and "" for the
    ''' text and date fields.
    ''' </summary>
    Private Sub Llena_CamposCabeza()
        Dim wdata As New DataSet
        If Val(TxtIdContrato.Text) <> 0 Then
            Abre_Coneccion()
            Dim wcmd As New SqlClient.SqlCommand
            ' The id is concatenated after Val. For example, text "125" gives
            ' "TORVEREX_RemContratoCabeza_Editar 125". The command stays CommandType.Text, so the
            ' server runs it as a procedure call with one positional argument.
            wcmd.CommandText = String.Format("TORVEREX_RemContratoCabeza_Editar " & Val(TxtIdContrato.Text))
            wcmd.Connection = Conn
            Dim dr = wcmd.ExecuteReader
            If dr.Read Then
                ' IIf evaluates both branches, so dr(...) is read even for a null column; the
                ' DBNull test only chooses which of the two values is assigned.
                TxtIdContrato.Text = IIf((DBNull.Value.Equals(dr("IdContrato"))), 0, dr("IdContrato"))
                TxtNficha.Text = IIf((DBNull.Value.Equals(dr("Nficha"))), "", dr("nficha"))
                txtDescripcion.Text = IIf((DBNull.Value.Equals(dr("descripcion"))), "", dr("descripcion"))
                CombotipoContrato.Text = IIf((DBNull.Value.Equals(dr("tipoContrato"))), "", dr("tipoContrato"))
                DTPFecha.Text = IIf((DBNull.Value.Equals(dr("Fecha"))), "", dr("Fecha"))
                DTPFechaVcto.Text = IIf((DBNull.Value.Equals(dr("FechaVcto"))), "", dr("FechaVcto"))


            End If
            ' A data reader left open on a SqlConnection blocks further commands on that
            ' connection, so the reader is closed before the next query uses Conn.
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Fills DGVParam with the contract's parameter rows. The contract id is inlined, and client,
    ''' company, state and type go as named parameters. When KeyBuscar is nonzero, the grid is
    ''' rebound through a BindingSource to select and scroll to that row. For example, with
    ''' KeyBuscar 57 found at index 3, Position becomes 3 and row 3 is scrolled to the top. If the
    ''' id is not found, Find returns -1 and the scroll is skipped.
    ''' </summary>
    Private Sub BuscarGrillaDatos()
        If Val(TxtIdContrato.Text) <> 0 Then
            Abre_Coneccion()
            Dim wsql = "exec TORVEREX_RemContratoDetalleParam_Buscar @Cliente,@Empresa," & Val(TxtIdContrato.Text)

            wsql = wsql & ",@Estado"
            wsql = wsql & ",@Uso"
            Dim adapter As New SqlClient.SqlDataAdapter(wsql, Conn)
            adapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            adapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            adapter.SelectCommand.Parameters.AddWithValue("@Estado", IIf(Comboestado.Text <> "", Comboestado.Text, ""))
            adapter.SelectCommand.Parameters.AddWithValue("@Uso", IIf(CombotipoContrato.Text <> "", CombotipoContrato.Text, ""))
            Dim wbind As New BindingSource
            Dim wtable2 As New DataTable
            ' SqlDataAdapter.Fill opens Conn itself if it is closed and leaves it in the state it
            ' found.
            adapter.Fill(wtable2)
            wbind.DataSource = wtable2
            ' Binding straight to the DataTable is enough when nothing is to be selected. Only the
            ' reselect path rebinds to the BindingSource, so that its Position becomes the grid's
            ' current row.
            DGVParam.DataSource = wbind.DataSource
            Cierra_Coneccion()
            If KeyBuscar <> 0 Then
                Dim wp As Integer = wbind.Find("Idcontdet", KeyBuscar)
                wbind.Position = wp
                DGVParam.DataSource = wbind
                If wp >= 0 Then
                    DGVParam.FirstDisplayedScrollingRowIndex = wp
                End If
            End If
        End If

    End Sub

    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click
        actualizar()
    End Sub

    ''' <summary>
    ''' Runs TORVEREX_RemContratoDetalleParam_Actualizar for the contract id and type on screen,
    ''' then returns the screen to read-only and reloads both grids. It runs after grabar, so a new
    ''' contract already has its server id in TxtIdContrato. On an exception the full exception text
    ''' is shown, and neither the state change nor the reloads happen.
    ''' </summary>
    Private Sub actualizar()
        Try
            Abre_Coneccion()
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemContratoDetalleParam_Actualizar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim pcliente As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            pcliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(pcliente)

            Dim pempresa As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            pempresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(pempresa)

            Dim pcontrato As New SqlClient.SqlParameter("@idContrato", SqlDbType.BigInt)
            pcontrato.Value = Val(TxtIdContrato.Text)
            cmd.Parameters.Add(pcontrato)

            Dim puso As New SqlClient.SqlParameter("@uso", SqlDbType.VarChar, 50)
            ' The type is sent as the raw combo text, the same value the grids use as @Uso.
            puso.Value = CombotipoContrato.Text
            cmd.Parameters.Add(puso)

            Dim DR = cmd.ExecuteReader
            Cierra_Coneccion()
            Activa_Campos(3)
            BuscarGrillaDatos()
            buscar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Grabar_Fechas()

    End Sub

    Private Sub grabar()
        grabarOK = False
        Try
            Abre_Coneccion()
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemContratoCabeza_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim pcontrato As New SqlClient.SqlParameter("@idContrato", SqlDbType.BigInt)
            ' Val gives 0 for a new contract, where ButtonNuevo set the text to "0".
            pcontrato.Value = Val(TxtIdContrato.Text)
            cmd.Parameters.Add(pcontrato)

            Dim pnficha As New SqlClient.SqlParameter("@NFicha", SqlDbType.VarChar, 10)
            pnficha.Value = TxtNficha.Text
            cmd.Parameters.Add(pnficha)

            Dim pdesc As New SqlClient.SqlParameter("@descripcion", SqlDbType.VarChar, 300)
            pdesc.Value = txtDescripcion.Text
            cmd.Parameters.Add(pdesc)

            Dim ptipocontr As New SqlClient.SqlParameter("@TipoContrato", SqlDbType.VarChar, 50)
            ptipocontr.Value = CombotipoContrato.Text
            cmd.Parameters.Add(ptipocontr)

            ' Both dates travel as the pickers' display text, up to 20 characters, not as SQL
            ' dates.
            Dim pfechain As New SqlClient.SqlParameter("@Fecha", SqlDbType.VarChar, 20)
            pfechain.Value = DTPFecha.Text
            cmd.Parameters.Add(pfechain)

            Dim pfechater As New SqlClient.SqlParameter("@FechaVcto", SqlDbType.VarChar, 20)
            pfechater.Value = DTPFechaVcto.Text
            cmd.Parameters.Add(pfechater)

            Dim pcliente As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            pcliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(pcliente)

            Dim pempresa As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            pempresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(pempresa)

            Dim presultado As New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 30)
            presultado.Value = VELTEVIK_CResultado
            cmd.Parameters.Add(presultado)

            Dim pcontratoact As New SqlClient.SqlParameter("@IdContratoAct", SqlDbType.BigInt)
            ' Output-only, so no value is set before execution; it is read after the command has
            ' run.
            pcontratoact.Direction = ParameterDirection.Output
            cmd.Parameters.Add(pcontratoact)

            Dim DR = cmd.ExecuteReader
            Cierra_Coneccion()
            ' Overwrites the id on screen with the server's value, so every later call in this
            ' method uses the saved contract.
            TxtIdContrato.Text = pcontratoact.Value
            grabarOK = True
            Grabar_Fechas()
            Activa_Campos(3)
            BuscarGrillaDatos()
            buscar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Inicia_campos()
        DGVParam.MultiSelect = False
        Comboestado.Items.Clear()
        Comboestado.Items.Add(aComboVigente(0))
        Comboestado.Items.Add(aComboVigente(1))
        Comboestado.SelectedIndex = 0
        DGVParam.MultiSelect = False
        definevista_Fechas()
    End Sub

    ''' <summary>
    ''' Sets enabled controls for state n. In 1 (new), the header, Grabar and the type picker are
    ''' on, and Nuevo, Editar, Imprimir and both grid panels are off. In 2 (editing), the header,
    ''' Grabar, Imprimir and both panels are on, and the type is locked. In 3 (read-only), only
    ''' Imprimir and the permission-gated Nuevo and Editar are on. Any other n changes nothing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = False
            CombotipoContrato.Enabled = True
            ButtonAyudaRecibe.Enabled = True
            Panel1.Enabled = False
            Panel2.Enabled = False

        ElseIf n = 2 Then
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("L10", 2)
            ButtonEditar.Enabled = False
            ButtonImprimir.Enabled = True
            CombotipoContrato.Enabled = False
            ButtonAyudaRecibe.Enabled = False
            Panel1.Enabled = True
            Panel2.Enabled = True
        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("L10", 2)
            ButtonEditar.Enabled = Valida_Usuario("L10", 3)
            ButtonImprimir.Enabled = True
            CombotipoContrato.Enabled = False
            ButtonAyudaRecibe.Enabled = False
            Panel1.Enabled = False
            Panel2.Enabled = False
        End If
    End Sub

    Private Sub Inicia_Usuario()
    End Sub

    Private Sub definevista_Fechas()
    End Sub

    ''' <summary>
    ''' Writes one date into the RemFicha row matching client, company and NFicha. n picks the
    ''' column: 1 FInicioContra, 2 FContratoVig, 3 FTermContrato.
    ''' </summary>
    Private Sub Grabar_Fechas(ByVal wfecha As Date, ByVal n As Integer)
        Abre_Coneccion()
        Dim cmd As New SqlClient.SqlCommand
        If n = 1 Then
            ' The date is placed into the text in its string form and parsed by SQL Server's
            ' convert with style 103, day/month/year.
            cmd.CommandText = String.Format("Update RemFicha set FInicioContra= convert(datetime, '" & wfecha & "', 103) where Cliente = @Cliente and Empresa = @Empresa and Nficha = @NFicha")
        ElseIf n = 2 Then
            cmd.CommandText = String.Format("Update RemFicha set FContratoVig=convert(datetime, '" & wfecha & "', 103) where Cliente = @Cliente and Empresa = @Empresa and Nficha = @NFicha")
        ElseIf n = 3 Then
            cmd.CommandText = String.Format("Update RemFicha set FTermContrato=convert(datetime, '" & wfecha & "', 103) where Cliente = @Cliente and Empresa = @Empresa and Nficha = @NFicha")
        End If
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@NFicha", TxtNficha.Text)
        cmd.Connection = Conn
        cmd.ExecuteNonQuery()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Handles ButtonEdit, the grid-row edit button, not ButtonEditar, which unlocks the header.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Editar_Grilla()

    End Sub

    ''' <summary>
    ''' Hands the chosen row to FormERemContratoEdit through the VELTEVIK globals. Setting KeyBuscar
    ''' first makes the reload after the dialog reselect the same row.
    ''' </summary>
    Private Sub Editar_Grilla()
        Dim wform As New FormERemContratoEdit
        ' A row is edited only when there is a current cell and that cell is also selected;
        ' otherwise the user gets a message.
        If Not IsNothing(DGVParam.CurrentCell) Then
            If DGVParam.CurrentCell.Selected = True Then
                KeyBuscar = DGVParam.Item("IdContdet", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_AccionActual = "Editar"
                ' These globals overwrite the values Load read. That does not affect this form,
                ' which copied them into its own controls and fields at Load.
                VELTEVIK_LlaveActual = DGVParam.Item("IdContdet", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVParam.Item("Nombre", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVParam.Item("TipoDato", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVParam.Item("IdParametro", DGVParam.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual5 = DGVParam.Item("IdContrato", DGVParam.CurrentCell.RowIndex).Value

                wform.ShowDialog()
                ' Only DGVParam is reloaded after the dialog closes; DGVBuscarV keeps its rows
                ' until the next buscar.
                BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, clears the value of the selected parameter row through
    ''' TORVEREX_RemContratoDetalleParam_Limpiar. KeyBuscar is set before the question, so the row
    ''' is remembered even if the user answers No. A procedure error is only shown: the connection
    ''' is still closed and the header and grid are still reloaded.
    ''' </summary>
    Private Sub ButtonElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElim.Click
        If Not IsNothing(DGVParam.CurrentCell) Then
            If DGVParam.CurrentCell.Selected = True Then
                KeyBuscar = DGVParam.Item("IdContdet", DGVParam.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Limpiar el Valor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Abre_Coneccion()
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemContratoDetalleParam_Limpiar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim pid As New SqlClient.SqlParameter("@idContDet", SqlDbType.BigInt)
                ' The id is read again from the current row after the confirmation dialog has
                ' closed.
                pid.Value = DGVParam.Item("IdContdet", DGVParam.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(pid)
                Dim DR
                Try
                    DR = cmd.ExecuteReader
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
                ' The header is reloaded as well as the grid, so any header change the procedure
                ' made appears on screen.
                Llena_CamposCabeza()
                BuscarGrillaDatos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Needs a contract type; empty text stops here. FechasOK is set True just before it is tested,
    ''' so grabar runs whenever a type is present. The header save must come first, because
    ''' actualizar works on the id that grabar writes back.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If CombotipoContrato.Text = "" Then
            MsgBox("Debe llenar Tipo.")
            Exit Sub
        End If
        Dim FechasOK = True
        If FechasOK = True Then
            grabar()
            If grabarOK Then
                actualizar()
            End If
        End If

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Unlocks the header and both grid panels while keeping the type fixed.
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Prepares a new contract. The id becomes "0", so Llena_CamposCabeza reads nothing and the
    ''' other header controls keep their current text. Comboestado is reset to its first entry, and
    ''' both grids are unbound. With AutoGenerateColumns off, the grids keep their designer columns
    ''' but show no rows.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Me.TxtIdContrato.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_CamposCabeza()
        Activa_Campos(1)

        DGVBuscarV.AutoGenerateColumns = False
        DGVBuscarV.DataSource = Nothing

        DGVParam.AutoGenerateColumns = False
        DGVParam.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' The template is downloaded first, so DocWord can find it under DirectorioTrabajo/Plantillas.
    ''' The month and year come from VELTEVIK_Fecha.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        DescargarAchivo()
        ' The type is passed to DocWord through VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = CombotipoContrato.Text
        Dim wdoc As New Constructor.DocWord(VELTEVIK_Coneccion, VELTEVIK_Empresa, VELTEVIK_Cliente)
        ' Passes the contract id, the template name chosen in ComboBoxFormato (its ValueMember is
        ' NombreArchivo), the month and year of VELTEVIK_Fecha, and the employee file id.
        wdoc.GenerarDocWord(CInt(Val(TxtIdContrato.Text)), CStr(ComboBoxFormato.SelectedValue), Month(VELTEVIK_Fecha), Year(VELTEVIK_Fecha), CInt(xidficha))
    End Sub

    ''' <summary>
    ''' Lists the template file names in RemContratoArchivos for this client, company and current
    ''' contract type. Name and value are both NombreArchivo. With an empty type, only rows whose
    ''' uso equals "" are listed. It is rerun after the type picker, so the list follows the type.
    ''' </summary>
    Private Sub Llena_Formatos()
        Dim wdata As New DataSet
        Dim Wadapter As SqlClient.SqlDataAdapter
        Dim wwhere As String
        Dim wtabla As String = "Liquidacion"
        wwhere = "Select NombreArchivo from RemContratoArchivos where Cliente=@Cliente and Empresa=@Empresa and uso=@Uso"
        Wadapter = New SqlClient.SqlDataAdapter(wwhere, Conn)
        Wadapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Wadapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Wadapter.SelectCommand.Parameters.AddWithValue("@Uso", CombotipoContrato.Text)
        Wadapter.Fill(wdata, "Archivo")
        ComboBoxFormato.DataSource = wdata.Tables("Archivo")
        ComboBoxFormato.DisplayMember = "NombreArchivo"
        ComboBoxFormato.ValueMember = "NombreArchivo"

    End Sub

    ''' <summary>
    ''' Double-clicking DGVParam does the same as the grid edit button.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVParam.DoubleClick
        Editar_Grilla()
    End Sub

    ''' <summary>
    ''' Fills DGVBuscarV in the same way BuscarGrillaDatos fills DGVParam, using
    ''' TORVEREX_RemContratoDetalleValorVar_Buscar and the same four filters. When KeyBuscar2 is
    ''' set, the row is reselected by its CodVar text.
    ''' </summary>
    Private Sub buscar()
        If Val(TxtIdContrato.Text) <> 0 Then
            Abre_Coneccion()
            Dim wsql = "exec TORVEREX_RemContratoDetalleValorVar_Buscar @Cliente,@Empresa," & Val(TxtIdContrato.Text)

            wsql = wsql & ",@Estado"
            wsql = wsql & ",@Uso"
            Dim adapter As New SqlClient.SqlDataAdapter(wsql, Conn)
            adapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            adapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            adapter.SelectCommand.Parameters.AddWithValue("@Estado", IIf(Comboestado.Text <> "", Comboestado.Text, ""))
            adapter.SelectCommand.Parameters.AddWithValue("@Uso", IIf(CombotipoContrato.Text <> "", CombotipoContrato.Text, ""))
            Dim wbind As New BindingSource
            Dim wtable2 As New DataTable
            adapter.Fill(wtable2)
            wbind.DataSource = wtable2
            DGVBuscarV.DataSource = wbind.DataSource
            Cierra_Coneccion()
            If KeyBuscar2 <> "" Then
                ' Find returns an Integer index that is held here as its string form. It is
                ' converted back for Position and for the comparison below, so -1 becomes "-1",
                ' compares as -1 and skips the scroll.
                Dim wp As String = wbind.Find("CodVar", KeyBuscar2)
                wbind.Position = wp
                DGVBuscarV.DataSource = wbind
                If wp >= 0 Then
                    DGVBuscarV.FirstDisplayedScrollingRowIndex = wp
                End If
            End If
        End If
    End Sub


    ' While a value is saved and the list reloaded: the reload commits the cell again (Mono), which is not saved twice.
    Private Grabando As Boolean

    ''' <summary>
    ''' Saves an amount as soon as a cell in the column at index 8 changes; changes in other columns
    ''' are ignored. The amount sent comes from the column named Valor2 of the same row.
    ''' </summary>
    Private Sub DGVBuscarV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscarV.CellValueChanged
        If e.ColumnIndex = 8 Then

            If Not IsNothing(DGVBuscarV.CurrentCell) Then
                ' The save runs only when the changed cell is the current, selected one, and only
                ' when no save is already in progress.
                If DGVBuscarV.CurrentCell.Selected = True And Not Grabando Then
                    Grabando = True
                    ' Remembered so the buscar below brings the user back to the row just saved.
                    KeyBuscar2 = DGVBuscarV.Item("CodVar", DGVBuscarV.CurrentCell.RowIndex).Value
                    Try
                        Abre_Coneccion()
                        Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemContratoDetalleValorVar_Grabar", Conn)
                        cmd.CommandType = CommandType.StoredProcedure

                        Dim pidctd As New SqlClient.SqlParameter("@IdContDet", SqlDbType.BigInt)
                        ' Val turns the cell's text into a number, so a non-numeric id is sent as
                        ' 0.
                        pidctd.Value = Val(DGVBuscarV.Item("IdCondet", DGVBuscarV.CurrentCell.RowIndex).Value)
                        cmd.Parameters.Add(pidctd)

                        Dim pidc As New SqlClient.SqlParameter("@IdContrato", SqlDbType.BigInt)
                        pidc.Value = Val(DGVBuscarV.Item("idcontrato2", DGVBuscarV.CurrentCell.RowIndex).Value)
                        cmd.Parameters.Add(pidc)

                        Dim pcodvar As New SqlClient.SqlParameter("@Codvar", SqlDbType.VarChar, 5)
                        pcodvar.Value = DGVBuscarV.Item("CodVar", DGVBuscarV.CurrentCell.RowIndex).Value
                        cmd.Parameters.Add(pcodvar)

                        Dim pmonto As New SqlClient.SqlParameter("@Valor", SqlDbType.Money)
                        ' CDbl throws on a non-numeric cell. The Catch then shows the error
                        ' without saving.
                        pmonto.Value = CDbl(DGVBuscarV.Item("Valor2", DGVBuscarV.CurrentCell.RowIndex).Value)
                        cmd.Parameters.Add(pmonto)

                        ' VELTEVIK_Fecha is sent as text of at most 10 characters, so the procedure
                        ' receives the working date in its string form.
                        Dim pfecha As New SqlClient.SqlParameter("@Fecha", SqlDbType.VarChar, 10)
                        pfecha.Value = VELTEVIK_Fecha
                        cmd.Parameters.Add(pfecha)

                        Dim DR = cmd.ExecuteReader
                        Cierra_Coneccion()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    ' Runs after the Try whether or not the save succeeded, so the grid always
                    ' shows what the server holds and Grabando is always cleared.
                    buscar()
                    Grabando = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes DGVParam into a new workbook through late-bound Excel. Row 1 gets the names of grid
    ''' columns 1 to 52 (column 0 is not exported), and each grid row follows from sheet row 2. Grid
    ''' column k goes to the k-th sheet column: 1 to A, 26 to Z, 27 to AA, 52 to AZ. Any column past
    ''' 52 is left out. The workbook is closed with changes saved and Excel is quit.
    ''' </summary>
    Private Sub ExportarExcel()
        Dim excel As Object
        Dim classeur As Object
        Dim feuil As Microsoft.Office.Interop.Excel.Worksheet

        excel = CreateObject("Excel.Application")
        classeur = excel.workbooks.add
        feuil = classeur.Worksheets(1)

        ' Each ColumnCount test writes a header only for a grid column that exists. With 10 grid
        ' columns, columns 1 to 9 fill A1 to I1.
        If DGVParam.ColumnCount > 1 Then
            excel.Sheets(1).Range("A1").Value = DGVParam.Columns(1).Name
        End If
        If DGVParam.ColumnCount > 2 Then
            excel.Sheets(1).Range("B1").value = DGVParam.Columns(2).Name
        End If
        If DGVParam.ColumnCount > 3 Then
            excel.Sheets(1).Range("C1").value = DGVParam.Columns(3).Name
        End If
        If DGVParam.ColumnCount > 4 Then
            excel.Sheets(1).Range("D1").value = DGVParam.Columns(4).Name
        End If
        If DGVParam.ColumnCount > 5 Then
            excel.Sheets(1).Range("E1").value = DGVParam.Columns(5).Name
        End If
        If DGVParam.ColumnCount > 6 Then
            excel.Sheets(1).Range("F1").value = DGVParam.Columns(6).Name
        End If
        If DGVParam.ColumnCount > 7 Then
            excel.Sheets(1).Range("G1").value = DGVParam.Columns(7).Name
        End If
        If DGVParam.ColumnCount > 8 Then
            excel.Sheets(1).Range("H1").value = DGVParam.Columns(8).Name
        End If
        If DGVParam.ColumnCount > 9 Then
            excel.Sheets(1).Range("I1").value = DGVParam.Columns(9).Name
        End If
        If DGVParam.ColumnCount > 10 Then
            excel.Sheets(1).Range("J1").value = DGVParam.Columns(10).Name
        End If
        If DGVParam.ColumnCount > 11 Then
            excel.Sheets(1).Range("K1").value = DGVParam.Columns(11).Name
        End If
        If DGVParam.ColumnCount > 12 Then
            excel.Sheets(1).Range("L1").value = DGVParam.Columns(12).Name
        End If
        If DGVParam.ColumnCount > 13 Then
            excel.Sheets(1).Range("M1").value = DGVParam.Columns(13).Name
        End If
        If DGVParam.ColumnCount > 14 Then
            excel.Sheets(1).Range("N1").value = DGVParam.Columns(14).Name
        End If
        If DGVParam.ColumnCount > 15 Then
            excel.Sheets(1).Range("O1").value = DGVParam.Columns(15).Name
        End If
        If DGVParam.ColumnCount > 16 Then
            excel.Sheets(1).Range("P1").value = DGVParam.Columns(16).Name
        End If
        If DGVParam.ColumnCount > 17 Then
            excel.Sheets(1).Range("Q1").value = DGVParam.Columns(17).Name
        End If
        If DGVParam.ColumnCount > 18 Then
            excel.Sheets(1).Range("R1").value = DGVParam.Columns(18).Name
        End If
        If DGVParam.ColumnCount > 19 Then
            excel.Sheets(1).Range("S1").value = DGVParam.Columns(19).Name
        End If
        If DGVParam.ColumnCount > 20 Then
            excel.Sheets(1).Range("T1").value = DGVParam.Columns(20).Name
        End If
        If DGVParam.ColumnCount > 21 Then
            excel.Sheets(1).Range("U1").value = DGVParam.Columns(21).Name
        End If
        If DGVParam.ColumnCount > 22 Then
            excel.Sheets(1).Range("V1").value = DGVParam.Columns(22).Name
        End If
        If DGVParam.ColumnCount > 23 Then
            excel.Sheets(1).Range("W1").value = DGVParam.Columns(23).Name
        End If
        If DGVParam.ColumnCount > 24 Then
            excel.Sheets(1).Range("X1").value = DGVParam.Columns(24).Name
        End If
        If DGVParam.ColumnCount > 25 Then
            excel.Sheets(1).Range("Y1").value = DGVParam.Columns(25).Name
        End If
        If DGVParam.ColumnCount > 26 Then
            excel.Sheets(1).Range("Z1").value = DGVParam.Columns(26).Name
        End If
        If DGVParam.ColumnCount > 27 Then
            excel.Sheets(1).Range("AA1").Value = DGVParam.Columns(27).Name
        End If
        If DGVParam.ColumnCount > 28 Then
            excel.Sheets(1).Range("AB1").value = DGVParam.Columns(28).Name
        End If
        If DGVParam.ColumnCount > 29 Then
            excel.Sheets(1).Range("AC1").value = DGVParam.Columns(29).Name
        End If
        If DGVParam.ColumnCount > 30 Then
            excel.Sheets(1).Range("AD1").value = DGVParam.Columns(30).Name
        End If
        If DGVParam.ColumnCount > 31 Then
            excel.Sheets(1).Range("AE1").value = DGVParam.Columns(31).Name
        End If
        If DGVParam.ColumnCount > 32 Then
            excel.Sheets(1).Range("AF1").value = DGVParam.Columns(32).Name
        End If
        If DGVParam.ColumnCount > 33 Then
            excel.Sheets(1).Range("AG1").value = DGVParam.Columns(33).Name
        End If
        If DGVParam.ColumnCount > 34 Then
            excel.Sheets(1).Range("AH1").value = DGVParam.Columns(34).Name
        End If
        If DGVParam.ColumnCount > 35 Then
            excel.Sheets(1).Range("AI1").value = DGVParam.Columns(35).Name
        End If
        If DGVParam.ColumnCount > 36 Then
            excel.Sheets(1).Range("AJ1").value = DGVParam.Columns(36).Name
        End If
        If DGVParam.ColumnCount > 37 Then
            excel.Sheets(1).Range("AK1").value = DGVParam.Columns(37).Name
        End If
        If DGVParam.ColumnCount > 38 Then
            excel.Sheets(1).Range("AL1").value = DGVParam.Columns(38).Name
        End If
        If DGVParam.ColumnCount > 39 Then
            excel.Sheets(1).Range("AM1").value = DGVParam.Columns(39).Name
        End If
        If DGVParam.ColumnCount > 40 Then
            excel.Sheets(1).Range("AN1").value = DGVParam.Columns(40).Name
        End If
        If DGVParam.ColumnCount > 41 Then
            excel.Sheets(1).Range("AO1").value = DGVParam.Columns(41).Name
        End If
        If DGVParam.ColumnCount > 42 Then
            excel.Sheets(1).Range("AP1").value = DGVParam.Columns(42).Name
        End If
        If DGVParam.ColumnCount > 43 Then
            excel.Sheets(1).Range("AQ1").value = DGVParam.Columns(43).Name
        End If
        If DGVParam.ColumnCount > 44 Then
            excel.Sheets(1).Range("AR1").value = DGVParam.Columns(44).Name
        End If
        If DGVParam.ColumnCount > 45 Then
            excel.Sheets(1).Range("AS1").value = DGVParam.Columns(45).Name
        End If
        If DGVParam.ColumnCount > 46 Then
            excel.Sheets(1).Range("AT1").value = DGVParam.Columns(46).Name
        End If
        If DGVParam.ColumnCount > 47 Then
            excel.Sheets(1).Range("AU1").value = DGVParam.Columns(47).Name
        End If
        If DGVParam.ColumnCount > 48 Then
            excel.Sheets(1).Range("AV1").value = DGVParam.Columns(48).Name
        End If
        If DGVParam.ColumnCount > 49 Then
            excel.Sheets(1).Range("AW1").value = DGVParam.Columns(49).Name
        End If
        If DGVParam.ColumnCount > 50 Then
            excel.Sheets(1).Range("AX1").value = DGVParam.Columns(50).Name
        End If
        If DGVParam.ColumnCount > 51 Then
            excel.Sheets(1).Range("AY1").value = DGVParam.Columns(51).Name
        End If
        If DGVParam.ColumnCount > 52 Then
            excel.Sheets(1).Range("AZ1").value = DGVParam.Columns(52).Name
        End If

        ' Data starts on sheet row 2, under the header row, and g moves down one row per grid row.
        Dim g = 2
        For Each row As DataGridViewRow In DGVParam.Rows
            If DGVParam.ColumnCount > 1 Then
                excel.Sheets(1).Range("A" & g).Value = DGVParam.Item(1, row.Index).Value
            End If
            If DGVParam.ColumnCount > 2 Then
                excel.Sheets(1).Range("B" & g).value = DGVParam.Item(2, row.Index).Value
            End If
            If DGVParam.ColumnCount > 3 Then
                excel.Sheets(1).Range("C" & g).value = DGVParam.Item(3, row.Index).Value
            End If
            If DGVParam.ColumnCount > 4 Then
                excel.Sheets(1).Range("D" & g).value = DGVParam.Item(4, row.Index).Value
            End If
            If DGVParam.ColumnCount > 5 Then
                excel.Sheets(1).Range("E" & g).value = DGVParam.Item(5, row.Index).Value
            End If
            If DGVParam.ColumnCount > 6 Then
                excel.Sheets(1).Range("F" & g).value = DGVParam.Item(6, row.Index).Value
            End If
            If DGVParam.ColumnCount > 7 Then
                excel.Sheets(1).Range("G" & g).value = DGVParam.Item(7, row.Index).Value
            End If
            If DGVParam.ColumnCount > 8 Then
                excel.Sheets(1).Range("H" & g).value = DGVParam.Item(8, row.Index).Value
            End If
            If DGVParam.ColumnCount > 9 Then
                excel.Sheets(1).Range("I" & g).value = DGVParam.Item(9, row.Index).Value
            End If
            If DGVParam.ColumnCount > 10 Then
                excel.Sheets(1).Range("J" & g).value = DGVParam.Item(10, row.Index).Value
            End If
            If DGVParam.ColumnCount > 11 Then
                excel.Sheets(1).Range("K" & g).value = DGVParam.Item(11, row.Index).Value
            End If
            If DGVParam.ColumnCount > 12 Then
                excel.Sheets(1).Range("L" & g).value = DGVParam.Item(12, row.Index).Value
            End If
            If DGVParam.ColumnCount > 13 Then
                excel.Sheets(1).Range("M" & g).value = DGVParam.Item(13, row.Index).Value
            End If
            If DGVParam.ColumnCount > 14 Then
                excel.Sheets(1).Range("N" & g).value = DGVParam.Item(14, row.Index).Value
            End If
            If DGVParam.ColumnCount > 15 Then
                excel.Sheets(1).Range("O" & g).value = DGVParam.Item(15, row.Index).Value
            End If
            If DGVParam.ColumnCount > 16 Then
                excel.Sheets(1).Range("P" & g).value = DGVParam.Item(16, row.Index).Value
            End If
            If DGVParam.ColumnCount > 17 Then
                excel.Sheets(1).Range("Q" & g).value = DGVParam.Item(17, row.Index).Value
            End If
            If DGVParam.ColumnCount > 18 Then
                excel.Sheets(1).Range("R" & g).value = DGVParam.Item(18, row.Index).Value
            End If
            If DGVParam.ColumnCount > 19 Then
                excel.Sheets(1).Range("S" & g).value = DGVParam.Item(19, row.Index).Value
            End If
            If DGVParam.ColumnCount > 20 Then
                excel.Sheets(1).Range("T" & g).value = DGVParam.Item(20, row.Index).Value
            End If
            If DGVParam.ColumnCount > 21 Then
                excel.Sheets(1).Range("U" & g).value = DGVParam.Item(21, row.Index).Value
            End If
            If DGVParam.ColumnCount > 22 Then
                excel.Sheets(1).Range("V" & g).value = DGVParam.Item(22, row.Index).Value
            End If
            If DGVParam.ColumnCount > 23 Then
                excel.Sheets(1).Range("W" & g).value = DGVParam.Item(23, row.Index).Value
            End If
            If DGVParam.ColumnCount > 24 Then
                excel.Sheets(1).Range("X" & g).value = DGVParam.Item(24, row.Index).Value
            End If
            If DGVParam.ColumnCount > 25 Then
                excel.Sheets(1).Range("Y" & g).value = DGVParam.Item(25, row.Index).Value
            End If
            If DGVParam.ColumnCount > 26 Then
                excel.Sheets(1).Range("Z" & g).value = DGVParam.Item(26, row.Index).Value
            End If
            If DGVParam.ColumnCount > 27 Then
                excel.Sheets(1).Range("AA" & g).Value = DGVParam.Item(27, row.Index).Value
            End If
            If DGVParam.ColumnCount > 28 Then
                excel.Sheets(1).Range("AB" & g).value = DGVParam.Item(28, row.Index).Value
            End If
            If DGVParam.ColumnCount > 29 Then
                excel.Sheets(1).Range("AC" & g).value = DGVParam.Item(29, row.Index).Value
            End If
            If DGVParam.ColumnCount > 30 Then
                excel.Sheets(1).Range("AD" & g).value = DGVParam.Item(30, row.Index).Value
            End If
            If DGVParam.ColumnCount > 31 Then
                excel.Sheets(1).Range("AE" & g).value = DGVParam.Item(31, row.Index).Value
            End If
            If DGVParam.ColumnCount > 32 Then
                excel.Sheets(1).Range("AF" & g).value = DGVParam.Item(32, row.Index).Value
            End If
            If DGVParam.ColumnCount > 33 Then
                excel.Sheets(1).Range("AG" & g).value = DGVParam.Item(33, row.Index).Value
            End If
            If DGVParam.ColumnCount > 34 Then
                excel.Sheets(1).Range("AH" & g).value = DGVParam.Item(34, row.Index).Value
            End If
            If DGVParam.ColumnCount > 35 Then
                excel.Sheets(1).Range("AI" & g).value = DGVParam.Item(35, row.Index).Value
            End If
            If DGVParam.ColumnCount > 36 Then
                excel.Sheets(1).Range("AJ" & g).value = DGVParam.Item(36, row.Index).Value
            End If
            If DGVParam.ColumnCount > 37 Then
                excel.Sheets(1).Range("AK" & g).value = DGVParam.Item(37, row.Index).Value
            End If
            If DGVParam.ColumnCount > 38 Then
                excel.Sheets(1).Range("AL" & g).value = DGVParam.Item(38, row.Index).Value
            End If
            If DGVParam.ColumnCount > 39 Then
                excel.Sheets(1).Range("AM" & g).value = DGVParam.Item(39, row.Index).Value
            End If
            If DGVParam.ColumnCount > 40 Then
                excel.Sheets(1).Range("AN" & g).value = DGVParam.Item(40, row.Index).Value
            End If
            If DGVParam.ColumnCount > 41 Then
                excel.Sheets(1).Range("AO" & g).value = DGVParam.Item(41, row.Index).Value
            End If
            If DGVParam.ColumnCount > 42 Then
                excel.Sheets(1).Range("AP" & g).value = DGVParam.Item(42, row.Index).Value
            End If
            If DGVParam.ColumnCount > 43 Then
                excel.Sheets(1).Range("AQ" & g).value = DGVParam.Item(43, row.Index).Value
            End If
            If DGVParam.ColumnCount > 44 Then
                excel.Sheets(1).Range("AR" & g).value = DGVParam.Item(44, row.Index).Value
            End If
            If DGVParam.ColumnCount > 45 Then
                excel.Sheets(1).Range("AS" & g).value = DGVParam.Item(45, row.Index).Value
            End If
            If DGVParam.ColumnCount > 46 Then
                excel.Sheets(1).Range("AT" & g).value = DGVParam.Item(46, row.Index).Value
            End If
            If DGVParam.ColumnCount > 47 Then
                excel.Sheets(1).Range("AU" & g).value = DGVParam.Item(47, row.Index).Value
            End If
            If DGVParam.ColumnCount > 48 Then
                excel.Sheets(1).Range("AV" & g).value = DGVParam.Item(48, row.Index).Value
            End If
            If DGVParam.ColumnCount > 49 Then
                excel.Sheets(1).Range("AW" & g).value = DGVParam.Item(49, row.Index).Value
            End If
            If DGVParam.ColumnCount > 50 Then
                excel.Sheets(1).Range("AX" & g).value = DGVParam.Item(50, row.Index).Value
            End If
            If DGVParam.ColumnCount > 51 Then
                excel.Sheets(1).Range("AY" & g).value = DGVParam.Item(51, row.Index).Value
            End If
            If DGVParam.ColumnCount > 52 Then
                excel.Sheets(1).Range("AZ" & g).value = DGVParam.Item(52, row.Index).Value
            End If
            g = g + 1
        Next

        classeur.Close(SaveChanges:=True)
        excel.Quit()
        classeur = Nothing
        excel = Nothing
        MsgBox("Proceso Terminado.")

    End Sub

    Private Sub DGVBuscarV_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscarV.CellContentClick

    End Sub

    Private Sub ButtonAyudaRecibe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the contract-type picker. Whatever it leaves in VELTEVIK_varstr1 becomes the type. The
    ''' global is cleared first so a value left by another screen is not reused.
    ''' </summary>
    Private Sub ButtonAyudaRecibe_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecibe.Click
        Dim wform2 As New FormBRemConfigContratos()
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 45
        VELTEVIK_AccionActual = "Seleccionar"

        wform2.ShowDialog()
        ' If the picker closes without a choice, VELTEVIK_varstr1 is still "", the type becomes
        ' empty, and ButtonGrabar_Click then refuses to save.
        CombotipoContrato.Text = VELTEVIK_varstr1
        ' Refilled so the template list matches the type just chosen.
        Llena_Formatos()

    End Sub

    ''' <summary>
    ''' Downloads the chosen template under its own name into DirectorioTrabajo &amp;
    ''' "/Plantillas/". For a template A.docx, the target is DirectorioTrabajo/Plantillas/A.docx.
    ''' With no template in the combo, nothing is downloaded.
    ''' </summary>
    Private Sub DescargarAchivo()
        If ComboBoxFormato.Text <> "" Then
            Bajar_Archivo(ComboBoxFormato.Text, DirectorioTrabajo & "/Plantillas/" & ComboBoxFormato.Text)
        End If
    End Sub

    ''' <summary>
    ''' The help form is told which screen asked through VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim wform As New Constructor.FormAAyuda
        VELTEVIK_LlaveActual = "FormERemContrato"
        ' Show is non-modal, so this screen stays usable while the help form is open.
        wform.Show()
    End Sub


    ''' <summary>
    ''' Passes the employee file id, number and name, plus the year and month of VELTEVIK_Fecha, to
    ''' FormERemCalculoBase through the VELTEVIK globals before the dialog opens.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        VELTEVIK_LlaveActual2 = xidficha
        VELTEVIK_LlaveActual3 = TxtNficha.Text
        VELTEVIK_LlaveActual4 = TxtNombreCompleto.Text
        VELTEVIK_LlaveActual6 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual7 = Month(VELTEVIK_Fecha)
        Dim wform As New FormERemCalculoBase
        FormERemCalculoBase.ShowDialog()

    End Sub
End Class
