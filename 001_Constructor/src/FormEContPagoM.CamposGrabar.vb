' Edits the header and detail lines of an accounting movement. Lookup handlers run stored
' procedures on the shared Conn, opened with Abre_Coneccion and released with Cierra_Coneccion, or
' open helper dialogs that exchange values through the shared VELTEVIK_ globals. Those globals are
' cleared before ShowDialog and read back afterwards. A new movement runs ButtonNuevo: TxtIdMovto
' is set to 0, MOD_AccionActual to "Nuevo", then Inicia_campos, Llena_Campos (which runs
' Llena_Detalle) and Activa_Campos(1). Grabar writes the header, takes the stored ids back into
' TxtIdMovto and TxtNroMovto, and moves the form into edit or view mode. With Option Compare Text,
' every string comparison here ignores case, including the "Nuevo" and "Editar" checks.
Option Compare Text
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Partial Public Class FormEContPagoM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up TxtCuenta1 in the account plan for the current client, company and the year of
    ''' VELTEVIK_Fecha, and sets TxtNombreCuenta1 and widctacont from the first row returned. When
    ''' no row comes back, the name is blanked and widctacont is set to 0. Empty text exits before
    ''' any query, so the previous name and widctacont stay as they were.
    ''' </summary>
    Private Sub Carga_Cuenta1()
        If TxtCuenta1.Text = "" Then
            Exit Sub
        Else
            Abre_Coneccion()
            Dim Comando As New SqlCommand
            Comando.CommandText = _
                String.Format("exec TORVEREX_mplancuenta_editar @cliente, @empresa, @ano, @cuenta")
            Comando.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
            Comando.Parameters.AddWithValue("@cuenta", TxtCuenta1.Text)
            Comando.Connection = Conn
            Dim reader As SqlDataReader
            reader = Comando.ExecuteReader
            ' Only the first row is read, so extra matches are ignored.
            If reader.Read Then
                TxtNombreCuenta1.Text = IIf(DBNull.Value.Equals(reader.Item("Nombre")), "", reader.Item("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(reader.Item("idctacont")), "", reader.Item("idctacont"))
            Else
                TxtNombreCuenta1.Text = ""
                widctacont = 0
            End If
            reader.Close()
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Clears the exchange globals before opening the person dialog and passes the current TxtRut
    ''' through VELTEVIK_LlaveActual3. If the dialog leaves VELTEVIK_varstr1 untouched, TxtRut ends
    ''' up empty after it closes.
    ''' </summary>
    Private Sub ButtonAyudaRut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRut.Click
        Dim Ef As New FormBPersonas

        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = "" : VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual3 = TxtRut.Text

        Ef.ShowDialog()

        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr4
    End Sub
    ''' <summary>
    ''' Leaving the RUT field fills TxtNombre from the RazonSocial of the matching person, or blanks
    ''' it when there is no match. An empty field skips both the query and the ChequeaRut call.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text = "" Then
            Exit Sub
        Else
            ' Obtengo Nombre de Persona
            TxtRut.Text = ChequeaRut(TxtRut.Text)

            Abre_Coneccion()
            Dim Comando As New SqlCommand
            Comando.CommandText = _
                String.Format("exec TORVEREX_mpersonas_editar @cliente, @empresa, '', @rut")
            Comando.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@rut", TxtRut.Text)
            Comando.Connection = Conn
            Dim reader As SqlDataReader
            reader = Comando.ExecuteReader
            If reader.Read Then
                TxtNombre.Text = IIf(DBNull.Value.Equals(reader.Item("RazonSocial")), "", reader.Item("RazonSocial"))
            Else
                TxtNombre.Text = ""
            End If
            reader.Close()
            Cierra_Coneccion()
        End If
    End Sub
    Private Sub TxtCorrelativo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        ' Val gives 0 for "", "0" or text with no leading digits such as "abc", so any of these
        ' skips the lookup and leaves the account fields untouched.
        If Val(TxtCorrelativo.Text) = 0 Then
            Exit Sub
        Else
            Abre_Coneccion()
            Dim Comando As New SqlCommand
            Comando.CommandText = _
                String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @cliente, @empresa, @ano, @correlativo")
            Comando.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
            Comando.Parameters.AddWithValue("@correlativo", TxtCorrelativo.Text)
            Comando.Connection = Conn
            Dim reader As SqlDataReader
            reader = Comando.ExecuteReader
            ' A match fills the account name, the account code and widctacont together; no match
            ' blanks both texts and zeroes widctacont, so the three values never mix two accounts.
            If reader.Read Then
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(reader.Item("Nombre")), "", reader.Item("Nombre"))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(reader.Item("Cuenta")), "", reader.Item("Cuenta"))
                widctacont = IIf(DBNull.Value.Equals(reader.Item("idctacont")), "", reader.Item("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
            End If
            reader.Close()
            Cierra_Coneccion()

        End If
    End Sub
    Private Sub ButtonAyudaClasificador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificador.Click
        ' Classifiers are scoped to the account through widctacont, which is passed as
        ' VELTEVIK_LlaveActual, so an account is required first.
        If TxtCuenta.Text = "" Then
            MsgBox("Debe Seleccionar Cuenta Contable")
            Exit Sub
        End If

        ' The classifier dialog returns its code and name in varstr1 and varstr2; both are cleared
        ' first, so stale values from an earlier dialog are not copied in.
        Dim Ef As New FormEPlanCtaClasif
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = widctacont

        Ef.ShowDialog()

        TxtClasificador.Text = VELTEVIK_varstr1
        TxtNombreClasificador.Text = VELTEVIK_varstr2
    End Sub
    Private Sub TxtCuenta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCuenta.LostFocus
        Carga_Cuenta()
    End Sub
    ''' <summary>
    ''' After the account dialog closes, its code and name are copied into the fields, and
    ''' Carga_Cuenta runs on the chosen code.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim Ef As New FormBCuentasContables

        VELTEVIK_varstr1 = "" : VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        Ef.ShowDialog()

        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        Carga_Cuenta()
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    ''' <summary>
    ''' Does anything only when the grid has a current cell and that cell is selected. "Editar"
    ''' opens FormEContMov on the row's IdMovto1 and re-runs Buscar afterwards, so the grid shows
    ''' what the dialog saved. Any Param other than "Editar" or "Seleccionar" does nothing.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Ef As New FormEContMov
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        If DGVBuscar.CurrentCell.Selected Then
            If Param = "Editar" Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "Editable"
                ' KeyBuscar keeps the id; when it is nonzero, Llena_Detalle uses it to move the
                ' detail binding onto the matching IdMovtoDet row.
                KeyBuscar = DGVBuscar.Item("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                Ef.ShowDialog()
                Buscar()
            ElseIf Param = "Seleccionar" Then
                VELTEVIK_varnum1 = DGVBuscar.Item("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                ' In select mode the chosen id goes back to the caller in VELTEVIK_varnum1.
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the header to defaults taken from VELTEVIK_Fecha and from the first entries of
    ''' aEstadoCont and aTipoDigitacion. It also rebuilds the pick lists and the grid selection
    ''' modes.
    ''' </summary>
    Private Sub Inicia_campos()
        ComboTipoMovto.Text = ""
        TxtNroMovto.Text = 0
        DTPFecha.Value = VELTEVIK_Fecha
        TxtMes.Text = Month(VELTEVIK_Fecha)
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtGlosa.Text = ""
        TxtEstadoCont.Text = aEstadoCont(0)
        TxtTipoDigitacion.Text = aTipoDigitacion(0)
        TxtTotalDebe.Text = 0
        TxtTotalHaber.Text = 0
        TxtTotalDiferencia.Text = 0
        TxtNombreClasificador.Text = ""


        ComboTipoMovto.Items.Clear()
        ' Each of the four movement types is offered only when BuscarAtrib returns False for it.
        ' If all four are excluded, the combo stays empty and ButtonGrabar_Click refuses to save
        ' for lack of a type.
        If Not BuscarAtrib(aTipoMovto(0)) Then ComboTipoMovto.Items.Add(aTipoMovto(0))
        If Not BuscarAtrib(aTipoMovto(1)) Then ComboTipoMovto.Items.Add(aTipoMovto(1))
        If Not BuscarAtrib(aTipoMovto(2)) Then ComboTipoMovto.Items.Add(aTipoMovto(2))
        If Not BuscarAtrib(aTipoMovto(3)) Then ComboTipoMovto.Items.Add(aTipoMovto(3))
        If ComboTipoMovto.Items.Count > 0 Then ComboTipoMovto.SelectedIndex = 0

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.CellSelect
        DGVBuscar.MultiSelect = True

        Cb_formacheque.Items.Clear()
        Cb_formacheque.Items.Add(FormaCheque(0))
        Cb_formacheque.Items.Add(FormaCheque(1))
        Cb_formacheque.Items.Add(FormaCheque(2))
        ' The cheque-form list always holds three entries, with the first one selected.
        Cb_formacheque.SelectedIndex = 0

        Button2.Enabled = False

        DGVCuentas.SelectionMode = DataGridViewSelectionMode.CellSelect
        DGVCuentas.MultiSelect = True

    End Sub
    ''' <summary>
    ''' n = 1 is create, 2 is edit and 3 is view; any other value leaves the panels, buttons and
    ''' label unchanged. In mode 1 the detail panel stays disabled, so lines cannot be entered until
    ''' the header has been saved. In modes 2 and 3, New, Edit, Delete, Notes and Attachments are
    ''' enabled only where Valida_Usuario allows it.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelCuentas.Enabled = False

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False

            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelCuentas.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("H1", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("H1", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True

            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' In view mode the detail panel is enabled only while the form is still working on a
            ' movement created with ButtonNuevo.
            PanelCuentas.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("H1", 2)
            ButtonEditar.Enabled = Valida_Usuario("H1", 3)
            ButtonEliminar.Enabled = Valida_Usuario("H1", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = Valida_Usuario("H1", 3)
            ButtonAdjuntos.Enabled = Valida_Usuario("H1", 3)

            LblAccion.Text = "Vista"
        End If
    End Sub
    ''' <summary>
    ''' Loads the header whose id is in TxtIdMovto. When no row is found, the fields keep whatever
    ''' Inicia_campos or an earlier load left in them. Chequea_Total and Llena_Detalle run in either
    ''' case.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion()
        Dim Comando As New SqlCommand
        Comando.CommandText = _
            String.Format("exec TORVEREX_contmovtocabeza_editar '" & VELTEVIK_Cliente & "','" & VELTEVIK_Empresa & "'," & Val(TxtIdMovto.Text))
        Comando.Connection = Conn
        Dim reader As SqlDataReader
        reader = Comando.ExecuteReader

        ' These two boxes always show the working month and year of VELTEVIK_Fecha, not the period
        ' of the loaded movement.
        TextBox2.Text = VELTEVIK_Fecha.Month.ToString
        TextBox1.Text = VELTEVIK_Fecha.Year.ToString

        If reader.Read Then
            ComboTipoMovto.Text = IIf(DBNull.Value.Equals(reader.Item("TipoMovto")), "", reader.Item("TipoMovto"))
            TxtNroMovto.Text = IIf(DBNull.Value.Equals(reader.Item("NroMovto")), "0", reader.Item("NroMovto"))
            DTPFecha.Value = IIf(DBNull.Value.Equals(reader.Item("Fecha")), "01/01/1900", reader.Item("Fecha"))
            TxtMes.Text = IIf(DBNull.Value.Equals(reader.Item("Mes")), "0", reader.Item("Mes"))
            TxtAno.Text = IIf(DBNull.Value.Equals(reader.Item("Ano")), "0", reader.Item("Ano"))
            TxtGlosa.Text = IIf(DBNull.Value.Equals(reader.Item("Glosa")), "", reader.Item("Glosa"))
            TxtEstadoCont.Text = IIf(DBNull.Value.Equals(reader.Item("EstadoCont")), "", reader.Item("EstadoCont"))
            TxtTipoDigitacion.Text = IIf(DBNull.Value.Equals(reader.Item("TipoDigitacion")), "", reader.Item("TipoDigitacion"))
            TxtTotalDebe.Text = IIf(DBNull.Value.Equals(reader.Item("TotalDebe")), "0", reader.Item("TotalDebe"))
            TxtTotalHaber.Text = IIf(DBNull.Value.Equals(reader.Item("TotalHaber")), "0", reader.Item("TotalHaber"))

            cboIFRS.Text = IIf(DBNull.Value.Equals(reader.Item("IFRS")), "", reader.Item("IFRS"))

            ' The totals are rounded to two decimals, and the difference is Debe minus Haber. For
            ' example, 1,500.00 and 1,200.50 give 299.50, while Haber above Debe gives a negative
            ' value.
            TxtTotalDebe.Text = CDbl(TxtTotalDebe.Text).ToString("N2")
            TxtTotalHaber.Text = CDbl(TxtTotalHaber.Text).ToString("N2")
            TxtTotalDiferencia.Text = CDbl(CDbl(TxtTotalDebe.Text).ToString("N2") - CDbl(TxtTotalHaber.Text).ToString("N2")).ToString("N2")

        End If
        reader.Close()
        Cierra_Coneccion()

        Chequea_Total()
        Llena_Detalle()
    End Sub
    ''' <summary>
    ''' Fills one DataTable with the detail lines of TxtIdMovto for the working year and binds it to
    ''' both DGVCuentas and Grilla. Any failure, including a missing column, is shown in a message
    ''' box and not passed on to the caller.
    ''' </summary>
    Private Sub Llena_Detalle()
        Try
            Abre_Coneccion()
            Dim Adaptador As New SqlDataAdapter("exec TORVEREX_contmovtodetalle_buscar @cliente, @empresa, @idmovto, @ano", Conn)
            Adaptador.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            Adaptador.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            Adaptador.SelectCommand.Parameters.AddWithValue("@idmovto", TxtIdMovto.Text)
            Adaptador.SelectCommand.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
            Dim BS As New BindingSource
            Dim TablaCtasCorrientes As New DataTable
            Adaptador.Fill(TablaCtasCorrientes)
            BS.DataSource = TablaCtasCorrientes
            DGVCuentas.DataSource = BS.DataSource
            Grilla.DataSource = BS.DataSource
            Cierra_Coneccion()

            If KeyBuscar <> 0 Then
                ' BS.Find returns -1 when no row has that IdMovtoDet, so the scroll happens only
                ' on a real match. DGVCuentas is bound to BS itself here so that BS.Position
                ' selects the row.
                Dim xix As Integer = BS.Find("IdMovtoDet", KeyBuscar)
                BS.Position = xix
                DGVCuentas.DataSource = BS
                Grilla.DataSource = BS.DataSource
                If xix >= 0 Then DGVCuentas.FirstDisplayedScrollingRowIndex = xix
            End If

            ' The four columns are moved to display positions 8 to 11 after every bind, because
            ' binding again rebuilds the grid columns.
            DGVCuentas.Columns("Debe").DisplayIndex = 8
            DGVCuentas.Columns("Haber").DisplayIndex = 9
            DGVCuentas.Columns("CResultado").DisplayIndex = 10
            DGVCuentas.Columns("Glosa").DisplayIndex = 11

            Chequea_Total()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the header through a stored procedure, with IdMovto 0 for a movement not yet stored.
    ''' Exceptions are not caught here, so ButtonGrabar_Click's Try shows them and skips the notes.
    ''' </summary>
    Private Sub Grabar()
        Abre_Coneccion()
        Dim Comando As New SqlCommand("TORVEREX_contmovtocabeza_Grabar", Conn)
        Comando.CommandType = CommandType.StoredProcedure
        Dim parIdMovto As New SqlParameter("@IdMovto", SqlDbType.BigInt)
        parIdMovto.Value = Val(TxtIdMovto.Text)
        Comando.Parameters.Add(parIdMovto)
        Dim parCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        parCliente.Value = VELTEVIK_Cliente
        Comando.Parameters.Add(parCliente)
        Dim parEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        parEmpresa.Value = VELTEVIK_Empresa
        Comando.Parameters.Add(parEmpresa)
        Dim parAno As New SqlParameter("@ano", SqlDbType.Int)
        parAno.Value = Year(DTPFecha.Value)
        Comando.Parameters.Add(parAno)
        Dim parMes As New SqlParameter("@mes", SqlDbType.Int)
        ' The month and the year both come from the date picker, so they belong to the same date.
        parMes.Value = Month(DTPFecha.Value)
        Comando.Parameters.Add(parMes)
        Dim parTipoMovto As New SqlParameter("@TipoMovto", SqlDbType.VarChar, 20)
        parTipoMovto.Value = ComboTipoMovto.Text
        Comando.Parameters.Add(parTipoMovto)
        Dim parNroMovto As New SqlParameter("@NroMovto", SqlDbType.BigInt)
        parNroMovto.Value = Val(TxtNroMovto.Text)
        Comando.Parameters.Add(parNroMovto)
        Dim parFecha As New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
        parFecha.Value = DTPFecha.Value
        Comando.Parameters.Add(parFecha)
        Dim parGlosa As New SqlParameter("@Glosa", SqlDbType.VarChar, 100)
        parGlosa.Value = TxtGlosa.Text
        Comando.Parameters.Add(parGlosa)
        Dim parEstadoCont As New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
        parEstadoCont.Value = TxtEstadoCont.Text
        Comando.Parameters.Add(parEstadoCont)
        Dim parTipoDigi As New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
        parTipoDigi.Value = TxtTipoDigitacion.Text
        Comando.Parameters.Add(parTipoDigi)
        Dim parTotalDebe As New SqlParameter("@TotalDebe", SqlDbType.Money)
        ' The totals are read back from their N2-formatted text, so the thousands separators must
        ' parse under the current culture.
        parTotalDebe.Value = CDbl(TxtTotalDebe.Text)
        Comando.Parameters.Add(parTotalDebe)
        Dim parTotalHaber As New SqlParameter("@TotalHaber", SqlDbType.Money)
        parTotalHaber.Value = CDbl(TxtTotalHaber.Text)
        Comando.Parameters.Add(parTotalHaber)
        Dim parIdLibroCabeza As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
        parIdLibroCabeza.Value = 0
        Comando.Parameters.Add(parIdLibroCabeza)


        Dim parIFRS As New SqlParameter("@IFRS", SqlDbType.VarChar, 2)
        ' The IFRS code sent is the Key of the selected KeyValuePair, so the combo's items must be
        ' of that type.
        parIFRS.Value = DirectCast(cboIFRS.SelectedItem, KeyValuePair(Of String, String)).Key
        Comando.Parameters.Add(parIFRS)

        Dim parIdMovtoAct As New SqlParameter("@IdMovtoAct", SqlDbType.BigInt)
        parIdMovtoAct.Direction = ParameterDirection.Output
        Comando.Parameters.Add(parIdMovtoAct)
        Dim parNroMovtoAct As New SqlParameter("@NroMovtoAct", SqlDbType.BigInt)
        parNroMovtoAct.Direction = ParameterDirection.Output
        Comando.Parameters.Add(parNroMovtoAct)

        Dim Reader As SqlDataReader
        ' Output parameters are filled only once the reader is closed, which is why the ids are
        ' read after Close.
        Reader = Comando.ExecuteReader()
        Reader.Close()
        Cierra_Coneccion()
        ' Writing back the returned id makes the next save of this form send that id instead of 0.
        TxtIdMovto.Text = parIdMovtoAct.Value
        TxtNroMovto.Text = parNroMovtoAct.Value
        ' A new movement moves to edit mode so that detail lines can be added; an existing one
        ' returns to view mode.
        If MOD_AccionActual = "Nuevo" Then
            Activa_Campos(2)

        Else
            Activa_Campos(3)
        End If
    End Sub
    ''' <summary>
    ''' A closed period blocks the save outright, and a missing movement type skips it with a
    ''' message. A date outside the working month and year only warns. After a successful save,
    ''' totals are checked again, then approvers and a creation note are recorded for new movements,
    ''' or a modification note for existing ones.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim xOk As Boolean = True
        If booPeriodoLVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If ComboTipoMovto.Text = "" Then
            MsgBox("Debe agregar Tipo Movimiento.")
            xOk = False
        End If

        ' Month and year are compared; a differing period only warns and still saves.
        If Month(DTPFecha.Value) <> Month(VELTEVIK_Fecha) Or Year(DTPFecha.Value) <> Year(VELTEVIK_Fecha) Then
            MsgBox("Atencion. Esta grabando movimiento en otro periodo distinto del actual,")
        End If

        If xOk Then
            Try
                Grabar()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            Chequea_Total()
            If MOD_AccionActual = "Nuevo" Then
                ' The note text joins the type and number, for example type X with number 15 gives
                ' "Crea X Nº15".
                Graba_Aprobadores("", "Movto Cont.", Val(TxtIdMovto.Text), 0)   ' 0 lleva Luego el procesamiento de Aprobadores
                Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Crea", "Crea " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            Else
                Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modifica", "Modifica " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The order matters: Inicia_campos sets the defaults, Llena_Campos then loads with id 0, and
    ''' Activa_Campos(1) locks the detail panel until the first save.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If booPeriodoLVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If
        ' With id 0, Llena_Campos and Llena_Detalle query for movement 0, and Grabar later sends
        ' IdMovto 0 for an insert.
        TxtIdMovto.Text = 0
        xidmovtodet = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

End Class
