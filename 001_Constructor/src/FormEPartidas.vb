' Edits one budget item (partida) and its list of cost lines in a dialog, using stored procedures
' over the shared connection Conn, which Abre_Coneccion opens and Cierra_Coneccion closes. Data
' moves between forms through the global VELTEVIK_ variables: Load reads the action and two keys,
' every child dialog gets its globals set before ShowDialog and read after it returns, and
' FormClosing hands the code back. Llena_Campos loads the header and then Llena_Detalle fills the
' grid. Each change to a cost line is followed by Suma and then Llena_Campos, so the stored totals
' are recalculated before they are shown again. Activa_Campos switches between new, edit and view
' modes, and Grabar saves the header and reports success through UltimoGrabarOk.
Option Compare Text

Public Class FormEPartidas

    '---------------------------------------------------
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' IdAnalisis of the cost line last opened or chosen for deletion. When it is nonzero,
    ''' Llena_Detalle makes that line the current row after each reload. Load sets it to zero, which
    ''' leaves the grid at its default row.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Filled from the search dialog in ButtonInsertarP_Click with the budget id the chosen item
    ''' comes from.
    ''' </summary>
    Public wIdPptoOrigen As Long
    ''' <summary>
    ''' Code, description and unit of the item chosen in ButtonInsertarP_Click; all three are
    ''' String.
    ''' </summary>
    Public xPartida, xDescripcion, xUnidad As String
    ''' <summary>
    ''' Result of the last Grabar call. Grabar clears it first and sets it only after the procedure
    ''' ran and the code was read back, so callers test it right after calling Grabar.
    ''' </summary>
    Private UltimoGrabarOk As Boolean
    '----------------------------------------------------

    Private Sub FormEPartidas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reloads the grid each time the form becomes active again, which includes the return from
        ' each modal dialog opened here. KeyBuscar keeps the last touched line selected.
        Llena_Detalle()
    End Sub

    Private Sub FormEPartidas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
        ' Hands the current code back through VELTEVIK_LlaveActual, including a code assigned by Grabar
        ' during this session.
        VELTEVIK_LlaveActual = TxtPartida.Text
    End Sub

    Private Sub FormEPartidas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The VELTEVIK_ keys must be read here, before any dialog opened from this form overwrites
        ' them.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' TxtPartida gets the item code and TxtIdPpto the budget id; Val treats a blank budget id
        ' as 0 everywhere below.
        TxtPartida.Text = VELTEVIK_LlaveActual
        TxtIdPpto.Text = VELTEVIK_LlaveActual2

        ' No line is reselected on the first grid load.
        KeyBuscar = 0

        ' Inicia_campos must run before Llena_Campos, so that fields with no stored row keep their
        ' defaults, such as zero totals and Vigente set to Si.
        Inicia_campos()
        Llena_Campos()

        ' A known code opens the form in view mode (3); an empty one opens it in new mode (1).
        If TxtPartida.Text <> "" Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

    End Sub

    ''' <summary>
    ''' Resets the header to defaults: blank texts, the current date from VELTEVIK_Fecha, and zero
    ''' for the budget number and the six money totals. It also makes the grid select one whole row
    ''' at a time, which the line buttons rely on because they read IdAnalisis and IdRec from the
    ''' current cell's row.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtGrupo.Text = ""
        TxtNombreGrupo.Text = ""
        TxtUnidad.Text = ""
        TxtFechaActualizacion.Text = VELTEVIK_Fecha
        TxtNroPpto.Text = 0

        TxtSumaVU.Text = 0
        TxtSumaPorc.Text = 0
        TxtImprevistos.Text = 0
        TxtGastosGenerales.Text = 0
        TxtUtilidad.Text = 0
        TxtPUnitario.Text = 0

        TxtCodigoETec.Text = ""

        ' The list is cleared before it is filled, so repeated calls from ButtonNuevo_Click leave
        ' exactly the two entries Si and No.
        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0

        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
    End Sub


    ''' <summary>
    ''' Any other value of n leaves the controls as they are, apart from the delete rule at the end.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        ' 1 Modo Nuevo
        ' 2 Modo Editar
        ' 3 Solo Vista

        'OJO QUE AQUI HAY DOS PANELES, el PanaelCAbeza que se usa para cabecera y el Panel Recursos para editar costos
        'el boton GRABAR Graba TODO

        If n = 1 Then
            ButtonETSelec.Enabled = False
            ButtonETVer.Enabled = False

            ' The code is editable only while creating. In edit and view modes it is the record
            ' key and stays read-only.
            TxtPartida.ReadOnly = False
            PanelCabeza.Enabled = True
            ' Lines are added against TxtPartida.Text, and a new item only gets its code back from
            ' Grabar, so the lines panel stays off until the first save.
            PanelRecursos.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            ButtonETSelec.Enabled = False
            ButtonETVer.Enabled = False

            TxtPartida.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelRecursos.Enabled = True
            ButtonGrabar.Enabled = True
            ' Valida_Usuario is called with the same first argument throughout. The second
            ' argument matches the button it enables: 2 for Nuevo, 3 for Editar, 4 for Eliminar.
            ButtonNuevo.Enabled = Valida_Usuario("C2", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("C2", 4)
            ButtonImprimir.Enabled = True
            LblAccion.Text = "Editando..."


        ElseIf n = 3 Then
            ' modo Vista
            TxtPartida.ReadOnly = True
            PanelCabeza.Enabled = False
            ' The lines panel stays on in view mode when the form is in Nuevo. Grabar ends in
            ' Activa_Campos(3), so after a new item is saved, lines can still be added. For an
            ' existing item the panel stays off until Editar.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False

            ButtonNuevo.Enabled = Valida_Usuario("C2", 2)
            ButtonEditar.Enabled = Valida_Usuario("C2", 3)
            ButtonEliminar.Enabled = Valida_Usuario("C2", 4)
            ButtonImprimir.Enabled = True

            ' The specification buttons are enabled only in this mode and disabled in modes 1 and
            ' 2.
            ButtonETSelec.Enabled = True
            ButtonETVer.Enabled = True

            LblAccion.Text = "Vista"
        End If


        ' An item with a nonzero budget id cannot be deleted here, whatever Valida_Usuario
        ' returned. Blank or non-numeric text gives Val = 0, so the permission result stands.
        If Val(TxtIdPpto.Text) <> 0 Then
            ButtonEliminar.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Loads the header for the current code and budget through TORVEREX_mpartidas_editar, reading
    ''' only the first row. With an empty code, or when no row comes back, the fields keep what they
    ''' held. The grid is reloaded in every case.
    ''' </summary>
    Private Sub Llena_Campos()

        If TxtPartida.Text <> "" Then
            Abre_Coneccion(False)

            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = "exec TORVEREX_mpartidas_editar @cliente, @empresa, @idppto, @partida"
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
            cmd.Parameters.AddWithValue("@partida", TxtPartida.Text)
            cmd.Connection = Conn

            Dim drx As SqlClient.SqlDataReader
            drx = cmd.ExecuteReader
            If drx.Read Then
                ' IIf evaluates both branches, but reading a DBNull column returns DBNull without
                ' an error, so the empty-string fallback is what reaches the box.
                TxtNombre.Text = IIf(IsDBNull(drx("Nombre")), "", drx("Nombre"))
                TxtGrupo.Text = IIf(IsDBNull(drx("Grupo")), "", drx("Grupo"))
                TxtNombreGrupo.Text = IIf(IsDBNull(drx("NombreGrupo")), "", drx("NombreGrupo"))
                TxtUnidad.Text = IIf(IsDBNull(drx("Unidad")), "", drx("Unidad"))
                TxtFechaActualizacion.Text = IIf(IsDBNull(drx("FechaActualizacion")), "", drx("FechaActualizacion"))

                ' The budget number falls back to "0" rather than blank.
                TxtNroPpto.Text = IIf(IsDBNull(drx("NroPpto")), "0", drx("NroPpto"))


                ' The money fields fall back to blank. IsNumeric rejects blank below, so it stays
                ' blank, and CDbl in Grabar would then fail on it.
                TxtSumaVU.Text = IIf(IsDBNull(drx("SumaVU")), "", drx("SumaVU"))
                TxtSumaPorc.Text = IIf(IsDBNull(drx("SumaPorc")), "", drx("SumaPorc"))
                TxtImprevistos.Text = IIf(IsDBNull(drx("Imprevistos")), "", drx("Imprevistos"))
                TxtGastosGenerales.Text = IIf(IsDBNull(drx("GastosGenerales")), "", drx("GastosGenerales"))
                TxtUtilidad.Text = IIf(IsDBNull(drx("Utilidad")), "", drx("Utilidad"))
                TxtPUnitario.Text = IIf(IsDBNull(drx("PUnitario")), "", drx("PUnitario"))

                TxtCodigoETec.Text = IIf(IsDBNull(drx("CodigoETec")), "", drx("CodigoETec"))

                ComboVigente.Text = IIf(IsDBNull(drx("Vigente")), "", drx("Vigente"))

                ' Reformats each total with two decimals and group separators in the current
                ' culture. In an English culture, for example, 1234.5 becomes 1,234.50, and CDbl
                ' in Grabar reads that text back to 1234.5.
                If IsNumeric(TxtSumaVU.Text) Then TxtSumaVU.Text = CDbl(TxtSumaVU.Text).ToString("N2")
                If IsNumeric(TxtSumaPorc.Text) Then TxtSumaPorc.Text = CDbl(TxtSumaPorc.Text).ToString("N2")
                If IsNumeric(TxtImprevistos.Text) Then TxtImprevistos.Text = CDbl(TxtImprevistos.Text).ToString("N2")
                If IsNumeric(TxtGastosGenerales.Text) Then TxtGastosGenerales.Text = CDbl(TxtGastosGenerales.Text).ToString("N2")
                If IsNumeric(TxtUtilidad.Text) Then TxtUtilidad.Text = CDbl(TxtUtilidad.Text).ToString("N2")
                If IsNumeric(TxtPUnitario.Text) Then TxtPUnitario.Text = CDbl(TxtPUnitario.Text).ToString("N2")


            End If
            drx.Close()

            Cierra_Coneccion()
        End If
        ' Runs even when the code is empty, so on a new item the grid is queried with an empty
        ' code.
        Llena_Detalle()
    End Sub


    ''' <summary>
    ''' Fetches the cost lines for the current item and budget into a fresh DataTable. When
    ''' KeyBuscar is set, the grid is rebound through the BindingSource so that Position can make
    ''' the matching IdAnalisis row current. Find returns -1 when that line no longer exists, for
    ''' example after ButtonRecBorrar, and the scroll step is then skipped.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)

        Dim cmdBuscar As New SqlClient.SqlCommand("exec TORVEREX_obrapresupanalisis_buscar @cliente, @empresa, @idppto, @partida", Conn)
        cmdBuscar.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmdBuscar.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmdBuscar.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
        cmdBuscar.Parameters.AddWithValue("@partida", TxtPartida.Text)
        Dim da As New SqlClient.SqlDataAdapter(cmdBuscar)
        Dim ds As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        ds.DataSource = dt
        ' The grid first binds straight to the table; it binds to the BindingSource only when a
        ' row has to be located.
        DGVRecursos.DataSource = ds.DataSource

        Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            ' Example: with KeyBuscar 57 and that line third in the result, Find gives 2, row 2
            ' becomes current, and the grid scrolls so that row is the first one visible.
            Dim rowIndex As Integer = ds.Find("IdAnalisis", KeyBuscar)
            ds.Position = rowIndex
            DGVRecursos.DataSource = ds
            If rowIndex >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = rowIndex
            End If
        End If

    End Sub

    Private Sub Grabar()

        ' Boton GRABAR COMUN PARA TODO
        ' GRABA CABEZA Y RECURSOS
        UltimoGrabarOk = False


        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpartidas_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim param01 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param01.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param01)

            Dim param02 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param02.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param02)

            Dim param03 As New SqlClient.SqlParameter("@idppto", SqlDbType.BigInt)
            ' Val turns a blank budget id into 0, the value ButtonNuevo and ButtonDuplicar set.
            param03.Value = Val(TxtIdPpto.Text)
            cmd.Parameters.Add(param03)

            Dim param04 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            ' An empty code is sent as is when creating. The code the form keeps afterwards is the
            ' one returned in @PartidaAct.
            param04.Value = TxtPartida.Text
            cmd.Parameters.Add(param04)

            Dim param05 As New SqlClient.SqlParameter("@Grupo", SqlDbType.VarChar, 10)
            param05.Value = TxtGrupo.Text
            cmd.Parameters.Add(param05)

            Dim param06 As New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar, 50)
            param06.Value = TxtNombre.Text
            cmd.Parameters.Add(param06)

            Dim param07 As New SqlClient.SqlParameter("@unidad", SqlDbType.VarChar, 10)
            param07.Value = TxtUnidad.Text
            cmd.Parameters.Add(param07)

            Dim param08 As New SqlClient.SqlParameter("@FechaActualizacion", SqlDbType.VarChar, 10)
            ' The update date always comes from VELTEVIK_Fecha, not from the text box.
            param08.Value = VELTEVIK_Fecha
            cmd.Parameters.Add(param08)

            Dim param09 As New SqlClient.SqlParameter("@SumaVU", SqlDbType.Money)
            ' The totals are read as typed or as formatted by Llena_Campos.
            param09.Value = CDbl(TxtSumaVU.Text)
            cmd.Parameters.Add(param09)

            Dim param10 As New SqlClient.SqlParameter("@SumaPorc", SqlDbType.Money)
            param10.Value = CDbl(TxtSumaPorc.Text)
            cmd.Parameters.Add(param10)

            Dim param11 As New SqlClient.SqlParameter("@Imprevistos", SqlDbType.Money)
            param11.Value = CDbl(TxtImprevistos.Text)
            cmd.Parameters.Add(param11)

            Dim param12 As New SqlClient.SqlParameter("@GastosGenerales", SqlDbType.Money)
            param12.Value = CDbl(TxtGastosGenerales.Text)
            cmd.Parameters.Add(param12)

            Dim param13 As New SqlClient.SqlParameter("@Utilidad", SqlDbType.Money)
            param13.Value = CDbl(TxtUtilidad.Text)
            cmd.Parameters.Add(param13)

            Dim param14 As New SqlClient.SqlParameter("@PUnitario", SqlDbType.Money)
            param14.Value = CDbl(TxtPUnitario.Text)
            cmd.Parameters.Add(param14)

            Dim param15 As New SqlClient.SqlParameter("@CodigoETec", SqlDbType.VarChar, 20)
            param15.Value = TxtCodigoETec.Text
            cmd.Parameters.Add(param15)

            Dim param16 As New SqlClient.SqlParameter("@Vigente", SqlDbType.VarChar, 2)
            param16.Value = ComboVigente.Text
            cmd.Parameters.Add(param16)

            ' Size 15 matches @Partida, so a returned code fits the same width the input allows.
            Dim param17 As New SqlClient.SqlParameter("@PartidaAct", SqlDbType.VarChar, 15)
            param17.Direction = ParameterDirection.Output
            cmd.Parameters.Add(param17)

            cmd.ExecuteReader()

            Cierra_Coneccion()

            ' The returned code replaces the one on screen. A DBNull output cannot be converted to
            ' text and would end in the catch.
            TxtPartida.Text = param17.Value

            ' After a good save the form switches to view mode.
            Activa_Campos(3)
            UltimoGrabarOk = True

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Checks that Unidad and Grupo are filled, saves, and for a new item goes straight to adding a
    ''' cost line. The edit-mode warning is informational only and does not stop the save.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        If MOD_AccionActual = "Editar" Then
            MsgBox("Atención. El Nombre y la Unidad de una Partida son únicos en todo el sistema, al modificarlos aquí, cambiarán en todos los presupuesto, si no desea lo anterior duplique la partida y cree una nueva. ")
        End If

        ' Only empty text is rejected; a lone space passes.
        If TxtUnidad.Text = "" Then
            MsgBox("Debe especificar Unidad.")
            Exit Sub
        End If
        If TxtGrupo.Text = "" Then
            MsgBox("Debe especificar Grupo.")
            Exit Sub
        End If

        ' Grabar shows its own errors and returns normally; the next step runs only if the save
        ' succeeded.
        Grabar()
        If Not UltimoGrabarOk Then Exit Sub

        ' Nueva_Linea uses the code Grabar just wrote into TxtPartida, so it must run after a
        ' successful save. MOD_AccionActual is not changed here, so it stays Nuevo and later saves
        ' in this session also open the line editor.
        If MOD_AccionActual = "Nuevo" Then
            Nueva_Linea()
        End If

    End Sub

    ''' <summary>
    ''' Clears the key fields so that Llena_Campos finds no header and queries the grid with an
    ''' empty code, then enters new mode. A budget id of 0 also leaves delete to the permission
    ''' result alone.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        TxtPartida.Text = ""
        TxtIdPpto.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        ' Valida_UsuarioObra receives the budget id. A False result keeps the form in its current
        ' mode.
        If Valida_UsuarioObra(Val(TxtIdPpto.Text)) = False Then Exit Sub
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, lets Control_Eliminacion refuse the delete, calls
    ''' TORVEREX_mpartidas_Eliminar, and closes the form. FormClosing then hands the deleted code
    ''' back through VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim msgError As String
        msgError = Control_Eliminacion("Partida", TxtPartida.Text)

        ' Only the text No blocks the delete, compared case-insensitively under Option Compare
        ' Text.
        If msgError = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Exit Sub
        End If


        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpartidas_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim param01 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param01.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param01)

            Dim param02 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param02.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param02)

            Dim param03 As New SqlClient.SqlParameter("@idppto", SqlDbType.BigInt)
            param03.Value = TxtIdPpto.Text
            cmd.Parameters.Add(param03)

            Dim param04 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            param04.Value = TxtPartida.Text
            cmd.Parameters.Add(param04)

            cmd.ExecuteReader()

            Cierra_Coneccion()

            ' On an error the catch shows the exception and the form stays open.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Sets the globals the line editor receives: mode Nuevo, key 0, the item code and the budget
    ''' id. It sets them before ShowDialog and, once the editor closes, recalculates and reloads.
    ''' Suma must come before Llena_Campos, or the header would show the totals from before the
    ''' change.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim formbuscar As New FormEPresupuestoRecursosEdit

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text

        formbuscar.ShowDialog()
        Suma()

        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Sends the selected line's IdAnalisis both to the editor and to KeyBuscar, so the reload
    ''' after the editor closes returns to the same line.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim formbuscar As New FormEPresupuestoRecursosEdit

        If IsNothing(DGVRecursos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' A current cell that is not selected counts as no selection and is rejected in the same
        ' way.
        If DGVRecursos.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVRecursos("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
        KeyBuscar = DGVRecursos("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value

        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        formbuscar.ShowDialog()

        Suma()
        Llena_Campos()

    End Sub

    ''' <summary>
    ''' Deletes one cost line through TORVEREX_obrapresupanalisis_Eliminar, then recalculates totals
    ''' and reloads. KeyBuscar is set before the confirmation, so the chosen line becomes the
    ''' reselection target even if the user answers No.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVRecursos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If DGVRecursos.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        KeyBuscar = DGVRecursos("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_obrapresupanalisis_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim param01 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param01.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param01)

            Dim param02 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param02.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param02)

            Dim param03 As New SqlClient.SqlParameter("@IdPpto", SqlDbType.BigInt)
            param03.Value = Val(TxtIdPpto.Text)
            cmd.Parameters.Add(param03)

            Dim param04 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            param04.Value = TxtPartida.Text
            cmd.Parameters.Add(param04)

            Dim param05 As New SqlClient.SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            param05.Value = DGVRecursos("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(param05)

            cmd.ExecuteReader()

            Cierra_Coneccion()

            Suma()
            Llena_Campos()

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Same setup as ButtonRecEditar, plus the line's IdRec in VELTEVIK_LlaveActual4. Totals and
    ''' grid are refreshed after the detail dialog closes.
    ''' </summary>
    Private Sub ButtonDetalleRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDetalleRec.Click
        Dim formbuscar As New FormEPresupuestoRecursosDet

        If IsNothing(DGVRecursos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If DGVRecursos.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVRecursos("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
        KeyBuscar = DGVRecursos("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value

        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text

        VELTEVIK_LlaveActual4 = DGVRecursos("IdRec", DGVRecursos.CurrentCell.RowIndex).Value

        formbuscar.ShowDialog()
        Suma()
        Llena_Campos()
    End Sub


    ''' <summary>
    ''' Both globals are blanked first, so unless the group dialog writes a choice, the group code
    ''' and name come back empty.
    ''' </summary>
    Private Sub ButtonAyudaGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaGrupo.Click
        Dim formbuscar As New FormEPartidasGrupo

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formbuscar.ShowDialog()

        TxtGrupo.Text = VELTEVIK_varstr1
        TxtNombreGrupo.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonAyudaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidad.Click
        Dim formbuscar As New FormBGlosas

        VELTEVIK_varstr1 = ""
        ' VELTEVIK_LlaveActual carries 11 to the lookup dialog. Only VELTEVIK_varstr1 is read
        ' back, into TxtUnidad.
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        formbuscar.ShowDialog()

        TxtUnidad.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Runs TORVEREX_mpartidas_Suma for the current item and budget. Nothing comes back to the
    ''' form, so every caller follows it with Llena_Campos to show the new totals. Errors are shown
    ''' and swallowed, and the caller still reloads.
    ''' </summary>
    Private Sub Suma()

        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = "exec TORVEREX_mpartidas_Suma @cliente, @empresa, @idppto, @partida"
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
            cmd.Parameters.AddWithValue("@partida", TxtPartida.Text)
            cmd.Connection = Conn
            cmd.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Copies the item to a new code. It keeps the original code and budget id, blanks the key and
    ''' budget id so that Grabar creates a new item, then has TORVEREX_mpartidas_Duplicar copy from
    ''' the original into the new code.
    ''' </summary>
    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click

        Dim PartidaIni As String
        Dim IdPptoIni As Long

        PartidaIni = TxtPartida.Text
        IdPptoIni = Val(TxtIdPpto.Text)

        TxtPartida.Text = ""
        TxtIdPpto.Text = 0
        TxtImprevistos.Text = 0
        TxtGastosGenerales.Text = 0
        TxtUtilidad.Text = 0
        ' The copy's unit price is the plain sum of the two subtotals, and the three percentage
        ' fields are zeroed. For example, SumaVU 1,000.00 and SumaPorc 50.00 give 1050.
        TxtPUnitario.Text = CDbl(TxtSumaVU.Text) + CDbl(TxtSumaPorc.Text)

        ' If the save fails, the form keeps the blanked key and zeroed fields set above.
        Grabar()
        If Not UltimoGrabarOk Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpartidas_Duplicar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is measured in seconds.
            cmd.CommandTimeout = 15000

            Dim param01 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param01.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param01)

            Dim param02 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param02.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param02)

            ' TxtPartida now holds the new code returned by Grabar; the original comes from
            ' PartidaIni.
            Dim param04 As New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            param04.Value = TxtPartida.Text
            cmd.Parameters.Add(param04)

            Dim param05 As New SqlClient.SqlParameter("@PartidaIni", SqlDbType.VarChar, 15)
            param05.Value = PartidaIni
            cmd.Parameters.Add(param05)

            Dim param06 As New SqlClient.SqlParameter("@IdPptoIni", SqlDbType.BigInt)
            param06.Value = IdPptoIni
            cmd.Parameters.Add(param06)

            cmd.ExecuteReader()

            Cierra_Coneccion()
            ' Reloads with the new code and budget id 0, so the form now shows the copy.
            Llena_Campos()

            MsgBox("La Partida ha sido duplicada.")

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    ''' <summary>
    ''' Loads Imp_Partida.rpt and points the report and each of its tables at the server and
    ''' database held in the VELTEVIK_Conn_ globals. It passes client, company, budget and item as
    ''' report parameters and shows the report modally. The report is closed and disposed only after
    ''' the viewer is closed.
    ''' </summary>
    Private Sub Imprimir()
        Dim reportDocument9 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim formInf As New FormInformes
        Dim objTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim objTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim connectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim logOnInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Report files are loaded from VELTEVIK_RutaInformes.
        reportDocument9.Load(VELTEVIK_RutaInformes & "\Imp_Partida.rpt")
        reportDocument9.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        objTables = reportDocument9.Database.Tables
        For Each objTable In objTables

            connectionInfo.ServerName = VELTEVIK_Conn_ftp
            connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            connectionInfo.UserID = VELTEVIK_Conn_usuario
            connectionInfo.Password = VELTEVIK_Conn_clave

            logOnInfo = objTable.LogOnInfo
            logOnInfo.ConnectionInfo = connectionInfo
            objTable.ApplyLogOnInfo(logOnInfo)
            objTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Location is set to database.dbo.table, so each table reads from the configured
            ' database.
            objTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & objTable.Name
        Next

        reportDocument9.SetParameterValue("@cliente", VELTEVIK_Cliente)
        reportDocument9.SetParameterValue("@empresa", VELTEVIK_Empresa)
        reportDocument9.SetParameterValue("@IdPpto", Val(TxtIdPpto.Text))
        reportDocument9.SetParameterValue("@Partida", TxtPartida.Text)

        formInf.CrystalReportViewer1.ReportSource = reportDocument9
        formInf.ShowDialog()
        reportDocument9.Close()
        reportDocument9.Dispose()
    End Sub


    ''' <summary>
    ''' Shows the resource record for the selected line, passing IdRec in VELTEVIK_LlaveActual6.
    ''' Nothing reloads afterwards except through Activated.
    ''' </summary>
    Private Sub ButtonVerRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerRecurso.Click
        Dim formbuscar As New FormBRecursos

        If IsNothing(DGVRecursos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        If DGVRecursos.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual6 = DGVRecursos("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
        KeyBuscar = DGVRecursos("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
        formbuscar.ShowDialog()
    End Sub

    Private Sub ButtonETSelec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonETSelec.Click

        Dim formbuscar As New FormEEspTecnicas

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_varstr2 = ""
        formbuscar.ShowDialog()
        ' The chosen code goes on screen before the question. No leaves it unsaved; Yes saves
        ' through Grabar, which leaves the form in view mode.
        TxtCodigoETec.Text = VELTEVIK_varstr2
        If MsgBox("¿ Grabar Seleccion ahora ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Grabar()
        End If

    End Sub

    Private Sub ButtonETVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonETVer.Click
        Dim formbuscar As New FormEEspTecnicasVerArchivo
        ' The viewer receives the specification code in VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = TxtCodigoETec.Text
        formbuscar.ShowDialog()
    End Sub


    ''' <summary>
    ''' Lets the user pick an item in the search dialog, then TORVEREX_mpartidas_Insertar brings it
    ''' into the current item and budget, naming the source by code and budget id. Only the grid is
    ''' reloaded afterwards; Suma is not called.
    ''' </summary>
    Private Sub ButtonInsertarP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertarP.Click

        Dim formbuscar As New FormBPartidas

        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formbuscar.ShowDialog()

        xPartida = VELTEVIK_varstr1
        xDescripcion = VELTEVIK_varstr2
        xUnidad = VELTEVIK_varstr3
        wIdPptoOrigen = VELTEVIK_varnum2


        ' The confirmation shows the chosen description and unit, and it is asked even when the
        ' search dialog returned nothing.
        If (MsgBox("Esta seguro que desea insertar la partida " & xDescripcion & " " & xUnidad, MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
            Exit Sub
        End If

        Abre_Coneccion(False)
        Dim cmd2 As New SqlClient.SqlCommand
        cmd2.CommandText = "exec TORVEREX_mpartidas_Insertar @cliente, @empresa, @idppto, @partida, @partidaorigen, @idpptoorigen"
        cmd2.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd2.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd2.Parameters.AddWithValue("@idppto", Val(TxtIdPpto.Text))
        cmd2.Parameters.AddWithValue("@partida", TxtPartida.Text)
        cmd2.Parameters.AddWithValue("@partidaorigen", xPartida)
        cmd2.Parameters.AddWithValue("@idpptoorigen", wIdPptoOrigen)
        cmd2.Connection = Conn
        cmd2.ExecuteNonQuery()
        Cierra_Coneccion()

        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Opens the resource form for the line's IdRec. Unlike the line buttons, it requires only a
    ''' current cell, not a selected one.
    ''' </summary>
    Private Sub DGVRecursos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick

        If IsNothing(DGVRecursos.CurrentCell) Then Exit Sub

        Dim formbuscar As New FormERecursos

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVRecursos("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
        KeyBuscar = DGVRecursos("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
        formbuscar.ShowDialog()

    End Sub

    ''' <summary>
    ''' Prints Imp_Partidasub.rpt, which has a subreport. The logon is applied to the main report
    ''' and to its first subreport, each with its own table loop. Errors show only the message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim reportDocument9 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim formInf As New FormInformes
        Dim objTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim objTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim connectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim logOnInfo As CrystalDecisions.Shared.TableLogOnInfo
        Try

            reportDocument9.Load(VELTEVIK_RutaInformes & "\Imp_Partidasub.rpt")
            ' Base de conexion - con subreporte
            reportDocument9.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            ' Subreports(0) throws if the report has no subreport, and the catch then shows the
            ' message.
            reportDocument9.Subreports(0).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            ' Actualiza los parametros de la conexion
            objTables = reportDocument9.Database.Tables
            For Each objTable In objTables

                connectionInfo.ServerName = VELTEVIK_Conn_ftp
                connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                connectionInfo.UserID = VELTEVIK_Conn_usuario
                connectionInfo.Password = VELTEVIK_Conn_clave

                logOnInfo = objTable.LogOnInfo
                logOnInfo.ConnectionInfo = connectionInfo
                objTable.ApplyLogOnInfo(logOnInfo)
                objTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                objTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & objTable.Name
            Next

            ' Actualiza los parametros de la conexion para subreportes
            For Each objTable In reportDocument9.Subreports(0).Database.Tables

                connectionInfo.ServerName = VELTEVIK_Conn_ftp
                connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                connectionInfo.UserID = VELTEVIK_Conn_usuario
                connectionInfo.Password = VELTEVIK_Conn_clave

                logOnInfo = objTable.LogOnInfo
                logOnInfo.ConnectionInfo = connectionInfo
                objTable.ApplyLogOnInfo(logOnInfo)
                objTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                objTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & objTable.Name

            Next

            reportDocument9.SetParameterValue("@cliente", VELTEVIK_Cliente)
            reportDocument9.SetParameterValue("@empresa", VELTEVIK_Empresa)
            reportDocument9.SetParameterValue("@IdPpto", Val(TxtIdPpto.Text))
            reportDocument9.SetParameterValue("@Partida", TxtPartida.Text)

            formInf.CrystalReportViewer1.ReportSource = reportDocument9
            formInf.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Starts the system calculator; any failure to start it is reported with a single fixed
    ''' message.
    ''' </summary>
    Private Sub btncalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc.Click
        Try
            Dim process As New Process
            process.StartInfo.FileName = "calc.exe"
            process.StartInfo.Arguments = ""
            process.Start()

        Catch ex As Exception
            MsgBox("No es Posible abrir Calculadora del Sistema Operativo")
        End Try
    End Sub

    ''' <summary>
    ''' Opens help without blocking this form, passing the form name as the key in
    ''' VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formbuscar As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEPartidas"
        formbuscar.Show()
    End Sub
End Class
