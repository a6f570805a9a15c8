' Edits one purchase agreement ("Convenio de Compra") and its resource lines. It loads the header
' by the key in TxtIdCCCabeza and the lines into the grid through stored procedures. Users can
' create, save, delete, send for approval, change approval state, terminate and print the
' agreement. Lines are added and edited in FormECompraCCEdit. Every dialog gets its input and
' returns its result through shared VELTEVIK_ values that are set before ShowDialog and read after
' it. Activa_Campos switches between new, edit and view modes. After each line change the code
' runs in a fixed order: write a note, run Suma, call Llena_Campos, then reset and save the
' approval state if the agreement was sent. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class FormECompraCC
    ''' <summary>
    ''' Holds "Nuevo" while a header is being created; otherwise it holds whatever Load copied or
    ''' "Editar". It decides which notes ButtonGrabar writes, and whether the lines panel is enabled
    ''' in view mode.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' IdCCDetalle of the line the grid scrolls to when Llena_Detalle reloads it; 0 means no
    ''' repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Starts True in Load and is cleared after the first "Modif.Rec." note, so later line changes
    ''' in the same session write no further notes. Nothing in this file sets it back to True.
    ''' </summary>
    Public WModif_Detalle As Boolean
    ''' <summary>
    ''' Rate text from the currency lookup; set to "1" when the column is null or no row comes back.
    ''' </summary>
    Dim parDoc = ""
    ''' <summary>
    ''' Read from the column "CombioAMonedaEmp"; a negative numeric value forces the rate to 1.
    ''' </summary>
    Dim CambioAMonedaEmp = ""
    ' True when the last Grabar call saved the header.
    Dim GrabarOk As Boolean = False

    ''' <summary>
    ''' Rereads the lines each time the form is activated, so changes made in a modal dialog show up
    ''' once it closes.
    ''' </summary>
    Private Sub FormECompraCC_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Llena_Detalle()
    End Sub

    Private Sub FormECompraCC_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Llena_Campos runs after Inicia_campos, so any field that gets no row from the database keeps
    ''' its default. A nonzero key opens the form in view mode; 0 or non-numeric text opens it in
    ''' new mode.
    ''' </summary>
    Private Sub FormECompraCC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblRut.Text = "Prov." & VELTEVIK_NombreID
        ' The shared VELTEVIK_ values are copied here because the dialogs opened from this form
        ' overwrite them.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdCCCabeza.Text = VELTEVIK_LlaveActual
        Label19.Text = VELTEVIK_Alias_IVA
        ' Zero here means the first detail load does no scrolling.
        KeyBuscar = 0
        ' True lets the first line change of this session write a modification note.
        WModif_Detalle = True

        Inicia_campos()
        Llena_Campos()

        If Val(TxtIdCCCabeza.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

        ' Runs after Llena_Campos has bound the grid, and depends on the detail result including a
        ' TotalCompra column.
        DGVRecursos.Columns.Item("TotalCompra").HeaderText = "Comprado " & VELTEVIK_SignoMoneda
    End Sub

    ''' <summary>
    ''' Resets every header field. Numbers become 0, the rate becomes 1, both dates become
    ''' VELTEVIK_Fecha, and the two states take the first entry of their arrays.
    ''' </summary>
    Private Sub Inicia_campos()
        ' Numeric values assigned to Text are converted implicitly, so the box shows "0".
        TxtNroCCObra.Text = 0
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0 : TxtRut.Text = "" : TxtNombre.Text = "" 'Persona
        TxtIdAtencion.Text = 0 : TxtAtencion.Text = ""            'Contacto
        TxtSucursal.Text = 0 : TxtNombreSucursal.Text = ""        'Sucursales
        TxtFormaPago.Text = ""
        TxtMoneda.Text = ""
        TxtCambio.Text = 1
        TxtEstadoCC.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtTotal.Text = 0

        ' The combo is emptied before it is filled, so repeated calls (Load, ButtonNuevo) do not
        ' duplicate the three aTipoCC entries.
        ComboTipoCC.Text = ""
        ComboTipoCC.Items.Clear()
        ComboTipoCC.Items.Add(aTipoCC(0))
        ComboTipoCC.Items.Add(aTipoCC(1))
        ComboTipoCC.Items.Add(aTipoCC(2))
        ComboTipoCC.SelectedIndex = 0

        ' With one full-row selection, CurrentCell.RowIndex identifies exactly one line for the
        ' edit and delete buttons.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
    End Sub

    ''' <summary>
    ''' n is 1 for new, 2 for edit and 3 for view; any other value only updates the approval button
    ''' and the Terminar caption. Permissions come from Valida_Usuario("D5", k), where k is 2 for
    ''' Nuevo, 3 for Editar/Enviar and 4 for Eliminar.
    ''' </summary>
    Private Sub Activa_Campos(n As Integer)
        If n = 1 Then   'Ingreso Nuevo
            ComboTipoCC.Enabled = True
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            ' Until Grabar returns a key, TxtIdCCCabeza is 0, and that is the header key the line
            ' dialog would receive.
            PanelRecursos.Enabled = False

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            LblAccion.Text = "Creando..."
        End If

        If n = 2 Then   'Edicion
            ' The agreement type can be chosen only while creating.
            ComboTipoCC.Enabled = False
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("D5", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("D5", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True
            LblAccion.Text = "Editando..."
        End If

        If n = 3 Then   'Listo para Navegar o Salir
            ComboTipoCC.Enabled = False
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' Grabar switches to view mode before ButtonGrabar changes MOD_AccionActual to
            ' "Editar". So right after a new header's first save this is still True, and lines can
            ' be added at once.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("D5", 2)
            ButtonEditar.Enabled = Valida_Usuario("D5", 3)
            ButtonEliminar.Enabled = Valida_Usuario("D5", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("D5", 3)
            LblAccion.Text = "Vista"
        End If

        ' Runs whatever the mode: the approval button stays off while the document has not been
        ' sent.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then   'No se ha enviado
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

        ' The same button toggles. When the state equals aEstadoDoc(2) it offers to go back to
        ' pending; otherwise it offers to terminate.
        If TxtEstadoCC.Text = aEstadoDoc(2) Then
            ButtonTerminar.Text = "Pendiente"
        Else
            ButtonTerminar.Text = "Terminar"
        End If

    End Sub

    ''' <summary>
    ''' Reads one header row by key. When no row comes back, every field keeps its current value.
    ''' Numbers are reformatted, then the lines are reloaded. No Try is used here, so database
    ''' errors reach the caller.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd2 As New SqlCommand()
        cmd2.CommandText = String.Format("exec TORVEREX_compcccabeza_editar @cliente,@empresa,@idcccabeza")
        cmd2.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd2.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd2.Parameters.AddWithValue("@idcccabeza", TxtIdCCCabeza.Text)
        cmd2.Connection = Conn
        Dim dr2 As SqlDataReader
        dr2 = cmd2.ExecuteReader()
        If dr2.Read() Then
            ' Each null column is replaced by a default; IIf evaluates both branches, but reading
            ' a null column does not throw.
            TxtNroCCObra.Text = IIf(DBNull.Value.Equals(dr2("NroCCObra")), "0", dr2("NroCCObra"))
            ' The date text is converted implicitly to Date; "01/01/1900" reads the same in
            ' day-first and month-first cultures.
            DTPFEmision.Value = IIf(DBNull.Value.Equals(dr2("FEmision")), "01/01/1900", dr2("FEmision"))
            DTPFechaVence.Value = IIf(DBNull.Value.Equals(dr2("FechaVence")), "01/01/1900", dr2("FechaVence"))
            TxtSolicita.Text = IIf(DBNull.Value.Equals(dr2("Solicita")), "", dr2("Solicita"))
            TxtDescripcion.Text = IIf(DBNull.Value.Equals(dr2("Descripcion")), "", dr2("Descripcion"))
            TxtIdPer.Text = IIf(DBNull.Value.Equals(dr2("IdPer")), "0", dr2("IdPer"))
            TxtRut.Text = IIf(DBNull.Value.Equals(dr2("Rut")), "", dr2("Rut"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(dr2("Nombre")), "", dr2("Nombre"))
            TxtIdAtencion.Text = IIf(DBNull.Value.Equals(dr2("IdAtencion")), "0", dr2("IdAtencion"))
            TxtAtencion.Text = IIf(DBNull.Value.Equals(dr2("Atencion")), "", dr2("Atencion"))
            TxtSucursal.Text = IIf(DBNull.Value.Equals(dr2("Sucursal")), "0", dr2("Sucursal"))
            TxtNombreSucursal.Text = IIf(DBNull.Value.Equals(dr2("NombreSucursal")), "", dr2("NombreSucursal"))
            TxtFormaPago.Text = IIf(DBNull.Value.Equals(dr2("FormaPago")), "", dr2("FormaPago"))
            TxtMoneda.Text = IIf(DBNull.Value.Equals(dr2("Moneda")), "", dr2("Moneda"))
            TxtCambio.Text = IIf(DBNull.Value.Equals(dr2("Cambio")), "1", dr2("Cambio"))
            TxtEstadoCC.Text = IIf(DBNull.Value.Equals(dr2("EstadoCC")), "", dr2("EstadoCC"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(dr2("EstadoAprobado")), "", dr2("EstadoAprobado"))
            TxtSuma.Text = IIf(DBNull.Value.Equals(dr2("Suma")), "0", dr2("Suma"))
            TxtNeto.Text = IIf(DBNull.Value.Equals(dr2("Neto")), "0", dr2("Neto"))
            TxtExento.Text = IIf(DBNull.Value.Equals(dr2("Exento")), "0", dr2("Exento"))
            TxtIva.Text = IIf(DBNull.Value.Equals(dr2("Iva")), "0", dr2("Iva"))
            TxtTotal.Text = IIf(DBNull.Value.Equals(dr2("Total")), "0", dr2("Total"))
            ComboTipoCC.Text = IIf(DBNull.Value.Equals(dr2("TipoCC")), "", dr2("TipoCC"))
            ' Numeric values are reformatted with two decimals and the current culture's group
            ' separators, e.g. 1234.5 becomes 1,234.50 in en-US; non-numeric text becomes 0. The
            ' rate uses five decimals instead, as a currency choice shows.
            TxtCambio.Text = IIf(IsNumeric(TxtCambio.Text), CDbl(TxtCambio.Text).ToString("N5"), 0)
            TxtSuma.Text = IIf(IsNumeric(TxtSuma.Text), CDbl(TxtSuma.Text).ToString("N2"), 0)
            TxtNeto.Text = IIf(IsNumeric(TxtNeto.Text), CDbl(TxtNeto.Text).ToString("N2"), 0)
            TxtExento.Text = IIf(IsNumeric(TxtExento.Text), CDbl(TxtExento.Text).ToString("N2"), 0)
            TxtIva.Text = IIf(IsNumeric(TxtIva.Text), CDbl(TxtIva.Text).ToString("N2"), 0)
            TxtTotal.Text = IIf(IsNumeric(TxtTotal.Text), CDbl(TxtTotal.Text).ToString("N2"), 0)
        End If
        ' The reader is closed before the connection, and Llena_Detalle then opens its own
        ' connection.
        dr2.Close()
        Cierra_Coneccion()

        'Lee detalle
        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Fills a DataTable from the detail procedure and binds the grid to it. Any error only closes
    ''' the connection, so the grid keeps its previous content and no message is shown.
    ''' </summary>
    Private Sub Llena_Detalle()
        Try
            Abre_Coneccion(False)
            Dim da As New SqlDataAdapter("exec TORVEREX_compccdetalle_buscar @cliente,@empresa,@idcccabeza", Conn)
            da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            da.SelectCommand.Parameters.AddWithValue("@idcccabeza", TxtIdCCCabeza.Text)
            Dim bs As New BindingSource()
            Dim dt As New DataTable()
            da.Fill(dt)
            bs.DataSource = dt

            ' The grid is bound to the table itself, and is rebound to the BindingSource only when
            ' a line has to be found.
            DGVRecursos.DataSource = bs.DataSource
            Cierra_Coneccion()

            If KeyBuscar <> 0 Then
                ' Find returns -1 when the key is absent, for example after that line was deleted.
                ' The scroll below is then skipped.
                Dim rowNumber As Integer = bs.Find("IdCCDetalle", KeyBuscar)

                bs.Position = rowNumber

                DGVRecursos.DataSource = bs

                If rowNumber >= 0 Then
                    ' Makes the found line the top visible row.
                    DGVRecursos.FirstDisplayedScrollingRowIndex = rowNumber
                End If
            End If

            ' Option Compare Text means "PERU" or "peru" also hides the column.
            If VELTEVIK_Pais = "Peru" And DGVRecursos.Columns.Contains("PrecioPesos") Then
                DGVRecursos.Columns.Item("PrecioPesos").Visible = False
            End If

        Catch ex As Exception
            ' No message is shown; an empty or stale grid is the only sign of failure.
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the header from the text boxes in one stored procedure call. Errors are shown in a
    ''' message and not rethrown; GrabarOk tells callers whether the save went through; on failure
    ''' the key, number and screen mode stay unchanged.
    ''' </summary>
    Private Sub Grabar()
        ' Reset first so that any exception below leaves it False for ButtonGrabar_Click.
        GrabarOk = False
        Try
            Abre_Coneccion(False)

            ' Parameters are matched by name against the stored procedure.
            Dim cmd As New SqlCommand("TORVEREX_compcccabeza_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            'Para Cabeza
            Dim _cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10) : _cliente.Value = VELTEVIK_Cliente : cmd.Parameters.Add(_cliente)
            Dim _empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10) : _empresa.Value = VELTEVIK_Empresa : cmd.Parameters.Add(_empresa)
            ' Val gives 0 for a new header; the procedure returns the key it used in
            ' @IdCCCabezaAct.
            Dim _IdCCCabeza As New SqlParameter("@IdCCCabeza", SqlDbType.BigInt) : _IdCCCabeza.Value = Val(TxtIdCCCabeza.Text) : cmd.Parameters.Add(_IdCCCabeza)
            Dim _NroCCObra As New SqlParameter("@NroCCObra", SqlDbType.BigInt) : _NroCCObra.Value = Val(TxtNroCCObra.Text) : cmd.Parameters.Add(_NroCCObra)
            ' The Date is turned into text and limited to 10 characters, so only the date part, in
            ' the current culture's format, is sent.
            Dim _femision As New SqlParameter("@femision", SqlDbType.VarChar, 10) : _femision.Value = DTPFEmision.Value : cmd.Parameters.Add(_femision)
            Dim _fechavence As New SqlParameter("@fechavence", SqlDbType.VarChar, 10) : _fechavence.Value = DTPFechaVence.Value : cmd.Parameters.Add(_fechavence)
            Dim _solicita As New SqlParameter("@solicita", SqlDbType.VarChar, 20) : _solicita.Value = TxtSolicita.Text : cmd.Parameters.Add(_solicita)
            Dim _Descripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100) : _Descripcion.Value = TxtDescripcion.Text : cmd.Parameters.Add(_Descripcion)
            Dim _idper As New SqlParameter("@idper", SqlDbType.BigInt) : _idper.Value = Val(TxtIdPer.Text) : cmd.Parameters.Add(_idper)
            Dim _rut As New SqlParameter("@rut", SqlDbType.VarChar, 30) : _rut.Value = TxtRut.Text : cmd.Parameters.Add(_rut)
            Dim _idatencion As New SqlParameter("@idatencion", SqlDbType.BigInt) : _idatencion.Value = Val(TxtIdAtencion.Text) : cmd.Parameters.Add(_idatencion)
            Dim _sucursal As New SqlParameter("@sucursal", SqlDbType.BigInt) : _sucursal.Value = Val(TxtSucursal.Text) : cmd.Parameters.Add(_sucursal)
            Dim _formapago As New SqlParameter("@formapago", SqlDbType.VarChar, 40) : _formapago.Value = TxtFormaPago.Text : cmd.Parameters.Add(_formapago)
            Dim _moneda As New SqlParameter("@moneda", SqlDbType.VarChar, 20) : _moneda.Value = TxtMoneda.Text : cmd.Parameters.Add(_moneda)
            ' CDbl reads the formatted text with the current culture, e.g. "1,234.50" becomes
            ' 1234.5 in en-US. Text that is not a number throws, is shown by the Catch, and leaves
            ' GrabarOk False.
            Dim _cambio As New SqlParameter("@cambio", SqlDbType.Money) : _cambio.Value = CDbl(TxtCambio.Text) : cmd.Parameters.Add(_cambio)
            Dim _EstadoCC As New SqlParameter("@EstadoCC", SqlDbType.VarChar, 20) : _EstadoCC.Value = TxtEstadoCC.Text : cmd.Parameters.Add(_EstadoCC)
            Dim _EstadoAprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20) : _EstadoAprobado.Value = TxtEstadoAprobado.Text : cmd.Parameters.Add(_EstadoAprobado)
            Dim _suma As New SqlParameter("@suma", SqlDbType.Money) : _suma.Value = CDbl(TxtSuma.Text) : cmd.Parameters.Add(_suma)
            Dim _neto As New SqlParameter("@neto", SqlDbType.Money) : _neto.Value = CDbl(TxtNeto.Text) : cmd.Parameters.Add(_neto)
            Dim _exento As New SqlParameter("@exento", SqlDbType.Money) : _exento.Value = CDbl(TxtExento.Text) : cmd.Parameters.Add(_exento)
            Dim _iva As New SqlParameter("@iva", SqlDbType.Money) : _iva.Value = CDbl(TxtIva.Text) : cmd.Parameters.Add(_iva)
            Dim _total As New SqlParameter("@total", SqlDbType.Money) : _total.Value = CDbl(TxtTotal.Text) : cmd.Parameters.Add(_total)
            Dim _TipoCC As New SqlParameter("@TipoCC", SqlDbType.VarChar, 20) : _TipoCC.Value = ComboTipoCC.Text : cmd.Parameters.Add(_TipoCC)
            ' Output parameters return the stored key and agreement number.
            Dim _IdCCCabezaAct As New SqlParameter("@IdCCCabezaAct", SqlDbType.BigInt) : _IdCCCabezaAct.Direction = ParameterDirection.Output : cmd.Parameters.Add(_IdCCCabezaAct)
            Dim _NroCCObraAct As New SqlParameter("@NroCCObraAct", SqlDbType.BigInt) : _NroCCObraAct.Direction = ParameterDirection.Output : cmd.Parameters.Add(_NroCCObraAct)

            Dim dr3 As SqlDataReader
            dr3 = cmd.ExecuteReader()
            Cierra_Coneccion()

            ' A newly created header gets its database key and number here; later calls send that
            ' key.
            TxtIdCCCabeza.Text = _IdCCCabezaAct.Value
            TxtNroCCObra.Text = _NroCCObraAct.Value

            Activa_Campos(3)
            GrabarOk = True

        Catch ex As Exception
            Cierra_Coneccion()
            ' Only the exception text is shown; the header fields keep whatever the user typed.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Approved documents cannot be saved, and a provider is required. A sent document goes back to
    ''' not-sent and loses its approvers before the save. Notes are written only when the save
    ''' succeeds.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        Dim swValida As Boolean = True

        ' Val of empty or non-numeric text is 0, which counts as no provider.
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Proveedor.")
            swValida = False
        End If

        If swValida Then
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then   'Esta enviado
                TxtEstadoAprobado.Text = aEstadoAprobado(0)       'Vuelve a no Enviado
                ButtonAprobado.Enabled = False

                ' Approvers are removed by document label and header key.
                Borra_Aprobadores("Convenio de Compra", Val(TxtIdCCCabeza.Text))
            End If

            Grabar()  'Graba al final para que totales no pierdan nueva linea.
            If Not GrabarOk Then Exit Sub

            If MOD_AccionActual = "Nuevo" Then
                ' Uses the key Grabar just returned, so the state and note attach to the new
                ' header.
                Graba_Estados("C.Compra", Val(TxtIdCCCabeza.Text), "Estado", TxtEstadoCC.Text)
                Graba_Notas("C.Compra", Val(TxtIdCCCabeza.Text), "Crea", "Crea Convenio de Compra Nº" & TxtNroCCObra.Text)
                ' Later saves write "Modifica" notes instead of creation records.
                MOD_AccionActual = "Editar"
            Else
                Graba_Notas("C.Compra", Val(TxtIdCCCabeza.Text), "Modifica", "Modifica Convenio de Compra Nº" & TxtNroCCObra.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A work selected in VELTEVIK_Obra is required before creating.
    ''' </summary>
    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        ' Key 0 makes Llena_Campos and the line reload query key 0. The fields keep the defaults
        ' from Inicia_campos unless that query returns a row.
        TxtIdCCCabeza.Text = 0
        MOD_AccionActual = "Nuevo"

        Inicia_campos()
        Llena_Campos()

        Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' Edit mode is refused while the document is approved.
    ''' </summary>
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Deletes by header key alone, writes the note from the still-visible number, and closes the
    ''' form.
    ''' </summary>
    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_compcccabeza_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim _IdCCCabeza As New SqlParameter("@IdCCCabeza", SqlDbType.BigInt) : _IdCCCabeza.Value = Val(TxtIdCCCabeza.Text) : cmd.Parameters.Add(_IdCCCabeza)

            Dim dr3 As SqlDataReader
            dr3 = cmd.ExecuteReader()
            Cierra_Coneccion()

            Graba_Notas("C.Compra", Val(TxtIdCCCabeza.Text), "Elimina", "Elimina Convenio de Compra Nº" & TxtNroCCObra.Text)

            ' Closing raises FormClosing, which calls ClearMemory.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The header key and rate reach the line dialog through the shared VELTEVIK_ values, with
    ''' VELTEVIK_LlaveActual 0 meaning a new line.
    ''' </summary>
    Private Sub Nueva_Linea()
        ' The order is: dialog, one note per session, Suma, header reload, then the approval reset
        ' if the document had been sent.
        Dim Ventana As New FormECompraCCEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = (TxtIdCCCabeza.Text)
        ' The rate goes as displayed text, e.g. "1.00000".
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        Ventana.ShowDialog()

        If WModif_Detalle Then
            Graba_Notas("C.Compra", Val(TxtIdCCCabeza.Text), "Modif.Rec.", "Modifica Recursos Convenio de Compra Nº" & TxtNroCCObra.Text)
            WModif_Detalle = False
        End If

        ' Suma runs the totals procedure before Llena_Campos rereads the header, so the text boxes
        ' show the stored totals.
        Suma()
        Llena_Campos()

        ' Checked after the reload, since Llena_Campos would overwrite a reset done earlier.
        ' Grabar then stores the not-sent state.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then   'Esta enviado
            TxtEstadoAprobado.Text = aEstadoAprobado(0)       'Vuelve a no Enviado
            ButtonAprobado.Enabled = False

            Borra_Aprobadores("Convenio de Compra", Val(TxtIdCCCabeza.Text))
            Grabar()
        End If
    End Sub

    Private Sub ButtonRecNueva_Click(sender As Object, e As EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Requires a selected line. It passes that line's key, the header key and the rate to the
    ''' dialog, then follows the same note, recount, reload and approval-reset order as Nueva_Linea.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(sender As Object, e As EventArgs) Handles ButtonRecEditar.Click
        Dim Ventana As New FormECompraCCEdit

        ' CurrentCell is Nothing when the grid has no rows.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"

                VELTEVIK_LlaveActual = DGVRecursos.Item("IdCCDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                ' Stored so the next reload scrolls back to the edited line.
                KeyBuscar = VELTEVIK_LlaveActual

                VELTEVIK_LlaveActual2 = (TxtIdCCCabeza.Text)
                VELTEVIK_LlaveActual3 = TxtCambio.Text
                Ventana.ShowDialog()

                If WModif_Detalle Then
                    Graba_Notas("C.Compra", Val(TxtIdCCCabeza.Text), "Modif.Rec.", "Modifica Recursos Convenio de Compra Nº" & TxtNroCCObra.Text)
                    WModif_Detalle = False
                End If

                Suma()
                Llena_Campos()

                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then   'Esta enviado
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)       'Vuelve a no Enviado
                    ButtonAprobado.Enabled = False

                    Borra_Aprobadores("Convenio de Compra", Val(TxtIdCCCabeza.Text))
                    Grabar()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected line and then recounts and reloads. Because KeyBuscar holds the deleted
    ''' key, Find returns -1 on reload and the grid does not scroll.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(sender As Object, e As EventArgs) Handles ButtonRecBorrar.Click
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' Set before the confirmation, so it changes even when the user answers No.
                KeyBuscar = DGVRecursos.Item("IdCCDetalle", DGVRecursos.CurrentCell.RowIndex).Value

                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                ' The connection is opened before the Try, and the Catch below closes it on
                ' failure.
                Abre_Coneccion(False)
                Dim cmd10 As New SqlCommand("TORVEREX_compccdetalle_Eliminar", Conn)
                cmd10.CommandType = CommandType.StoredProcedure
                Dim _IdCCDetalle As New SqlParameter("@IdCCDetalle", SqlDbType.BigInt) : _IdCCDetalle.Value = DGVRecursos.Item("IdCCDetalle", DGVRecursos.CurrentCell.RowIndex).Value : cmd10.Parameters.Add(_IdCCDetalle)
                ' A failed delete is shown and ends here; the note, the recount and the reload
                ' below run only after a delete.
                Try
                    Dim dr5 As SqlDataReader
                    dr5 = cmd10.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                    Exit Sub
                End Try
                ' Reached only after a successful delete.
                Cierra_Coneccion()

                If WModif_Detalle Then
                    Graba_Notas("C.Compra", Val(TxtIdCCCabeza.Text), "Modif.Rec.", "Modifica Recursos Convenio de Compra Nº" & TxtNroCCObra.Text)
                    WModif_Detalle = False
                End If

                Suma()
                Llena_Campos()

                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then   'Esta enviado
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)       'Vuelve a no Enviado
                    ButtonAprobado.Enabled = False

                    Borra_Aprobadores("Convenio de Compra", Val(TxtIdCCCabeza.Text))
                    Grabar()

                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' The audit dialog receives document type "C.Compra" and the header key. LlaveActual3 and 4
    ''' are cleared so they do not carry values left by earlier dialogs.
    ''' </summary>
    Private Sub ButtonNotas_Click(sender As Object, e As EventArgs) Handles ButtonNotas.Click
        Dim Ventana As New FormEAuditoria

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "C.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCCCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Ventana.ShowDialog()
    End Sub

    ''' <summary>
    ''' Edit and delete rights go to the attachments dialog as "Si"/"No", using the same permission
    ''' codes 3 and 4 as the form's own buttons.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(sender As Object, e As EventArgs) Handles ButtonAdjuntos.Click
        Dim Ventana As New FormEAdjuntos

        VELTEVIK_AccionActual = "Editar"

        VELTEVIK_LlaveActual = "C.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCCCabeza.Text)

        ' IIf on Valida_Usuario turns each Boolean into the text the dialog expects.
        Ventana.MOD_EDITA = IIf(Valida_Usuario("D5", 3), "Si", "No")
        Ventana.MOD_ELIMINA = IIf(Valida_Usuario("D5", 4), "Si", "No")

        Ventana.ShowDialog()
    End Sub

    ''' <summary>
    ''' An approved document cannot be resent. Sending records approvers for the current total,
    ''' emails them, and sets the approval state from Llena_EstadoAprobado. On the first send it
    ''' also moves the document from draft to the next state, then saves.
    ''' </summary>
    Private Sub ButtonEnviar_Click(sender As Object, e As EventArgs) Handles ButtonEnviar.Click
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            ' CDbl reads the formatted total, e.g. "1,190.00" becomes 1190 in en-US.
            Graba_Aprobadores("", "C.Compra", Val(TxtIdCCCabeza.Text), CDbl(TxtTotal.Text))

            Envia_Email_Aprobadores("", "Convenio de Compra", "Convenio de Compra", TxtNroCCObra.Text, Val(TxtIdCCCabeza.Text))
            TxtEstadoAprobado.Text = aEstadoAprobado(1) 'Enviado

            ' Verifica si hay que aprobar
            If Llena_EstadoAprobado("", "Convenio de Compra") = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)  'Aprobado directo si no hay aprobadores
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1) 'En aprobacion
            End If
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' Only the first send moves aEstadoDoc(0) to aEstadoDoc(1), and only that move writes a
        ' state record.
        If TxtEstadoCC.Text = aEstadoDoc(0) Then
            TxtEstadoCC.Text = aEstadoDoc(1)
            Graba_Estados("C.Compra", Val(TxtIdCCCabeza.Text), "Estado", TxtEstadoCC.Text)
        End If

        Grabar()
        Graba_Notas("C.Compra", Val(TxtIdCCCabeza.Text), "Enviar", "Envia Mail Aprobadores Convenio de Compra Nº" & TxtNroCCObra.Text)
        MOD_AccionActual = "Editar"

        MsgBox("Proceso terminado.")
    End Sub

    ''' <summary>
    ''' The output values are cleared before the dialog, so closing it without choosing copies back
    ''' 0 and empty text. Contact and branch are reset because they belonged to the previous
    ''' provider.
    ''' </summary>
    Private Sub ButtonAyudaPersona_Click(sender As Object, e As EventArgs) Handles ButtonAyudaPersona.Click
        Dim Ventana_consultas As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        ' The current RUT is handed to the search dialog in LlaveActual3.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        Ventana_consultas.ShowDialog()
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2

        TxtIdAtencion.Text = 0 : TxtAtencion.Text = ""            'Contacto
        TxtSucursal.Text = 0 : TxtNombreSucursal.Text = ""      'Sucursales
    End Sub

    ''' <summary>
    ''' The contact dialog is filtered by the provider id in LlaveActual and returns the contact id,
    ''' its branch id and its name. The branch name is then looked up, and a zero or unknown branch
    ''' clears both branch fields.
    ''' </summary>
    Private Sub ButtonAyudaAtencion_Click(sender As Object, e As EventArgs) Handles ButtonAyudaAtencion.Click
        Dim Ventana_consultas As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        Ventana_consultas.ShowDialog()
        TxtIdAtencion.Text = VELTEVIK_varnum1
        TxtSucursal.Text = VELTEVIK_varnum2
        TxtAtencion.Text = VELTEVIK_varstr1

        'Busca sucursal
        If Not Val(TxtSucursal.Text) = 0 Then
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand()
            cmd.CommandText = String.Format("exec TORVEREX_mpersucursales_editar @sucursal")
            ' The branch procedure takes only the branch id, with no client or company.
            cmd.Parameters.AddWithValue("@sucursal", TxtSucursal.Text)
            cmd.Connection = Conn
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                TxtNombreSucursal.Text = IIf(DBNull.Value.Equals(dr("Descripcion")), "", dr("Descripcion"))
            Else
                TxtSucursal.Text = 0 : TxtNombreSucursal.Text = ""
            End If
            dr.Close()
            Cierra_Coneccion()
        Else
            TxtSucursal.Text = 0 : TxtNombreSucursal.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Picks an entry from list 12 of FormBGlosas, then looks up the rate for that currency on
    ''' VELTEVIK_Fecha. For example, parDoc "950.5" with an empty CambioAMonedaEmp gives
    ''' "950.50000", and CambioAMonedaEmp "-1" gives "1.00000". An empty choice leaves the rate
    ''' unchanged.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(sender As Object, e As EventArgs) Handles ButtonAyudaMoneda.Click
        Dim Ventana_glosa As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        Ventana_glosa.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1

        'Valida si hay que multiplicar o dividir
        If TxtMoneda.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand()
            cmd.CommandText = String.Format("exec TORVEREX_calculacambiomoneda_seleccionar @cliente,@empresa,@moneda,@fecha")
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@moneda", TxtMoneda.Text)
            ' The date goes as text produced by CStr in the current culture.
            cmd.Parameters.AddWithValue("@fecha", CStr(VELTEVIK_Fecha))
            cmd.Connection = Conn
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                ' A null parDoc is read as a rate of 1; when no row comes back both fields are
                ' reset so the check below never uses the previous currency lookup.
                parDoc = IIf(DBNull.Value.Equals(dr("parDoc")), "1", dr("parDoc"))
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(dr("CombioAMonedaEmp")), "", dr("CombioAMonedaEmp"))
            Else
                TxtCambio.Text = 1
                parDoc = "1" : CambioAMonedaEmp = ""
            End If
            dr.Close()
            Cierra_Coneccion()

            ' Val reads only the leading number and treats "" as 0, so an empty value falls
            ' through to parDoc.
            If Val(CambioAMonedaEmp) < 0 Then
                TxtCambio.Text = CDbl(1).ToString("N5")
            Else
                ' Converted to a number first, then reformatted with five decimals.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N5")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks an entry from list 13. Because the output is cleared first, closing the dialog without
    ''' choosing empties TxtFormaPago. The reminder appears every time.
    ''' </summary>
    Private Sub ButtonAyudaFormaPago_Click(sender As Object, e As EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim Ventana_glosa As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        Ventana_glosa.ShowDialog()
        TxtFormaPago.Text = VELTEVIK_varstr1
        MsgBox("Revice que F.Vence digitada sea coherente con Forme de Pago e intente cuadrar con calendario de la empresa.")
    End Sub

    ''' <summary>
    ''' A non-empty RUT is normalized by ChequeaRut and then looked up. A match fills the id and
    ''' name; no match shows a message and resets them to 0 and empty.
    ''' </summary>
    Private Sub TxtRut_LostFocus(sender As Object, e As EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text <> "" Then
            TxtRut.Text = ChequeaRut(TxtRut.Text)

            Abre_Coneccion(False)
            Dim cmd As New SqlCommand()
            cmd.CommandText = String.Format("exec TORVEREX_mpersonas_editar @cliente,@empresa,'',@rut")
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@rut", TxtRut.Text)
            cmd.Connection = Conn
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                ' A null IdPer gives "", which Val reads as 0, so ButtonGrabar would still ask for
                ' a provider.
                TxtIdPer.Text = IIf(DBNull.Value.Equals(dr("IdPer")), "", dr("IdPer"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
            Else
                MsgBox("Cliente No existe.")
                TxtIdPer.Text = 0
                TxtNombre.Text = ""
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Runs the totals procedure for the current key and reads nothing back. Callers reread the
    ''' header afterwards to see the stored totals. Errors are shown and not rethrown.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand()
            cmd.CommandText = String.Format("exec TORVEREX_compcccabeza_Suma @cliente,@empresa,@idcccabeza")
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@idcccabeza", TxtIdCCCabeza.Text)
            cmd.Connection = Conn
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Total is recomputed from net, exempt and tax only; Suma is not included. E.g. "1,000.00",
    ''' "0" and "190.00" give "1,190.00". All three boxes must hold numeric text.
    ''' </summary>
    Private Sub TxtIva_LostFocus(sender As Object, e As EventArgs) Handles TxtIva.LostFocus
        TxtTotal.Text = (CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtIva.Text)).ToString("N2")
    End Sub

    ''' <summary>
    ''' Chooses the approved layout Imp_CCompraCF.rpt or the regular Imp_CCompra.rpt. It logs each
    ''' report table on to the configured server and database, and passes client, company and header
    ''' key. The report is closed and disposed after the modal viewer closes.
    ''' </summary>
    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Dim _Reporte As New ReportDocument
        Dim _Visor As New FormInformes
        Try
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then   'Aprobado
                _Reporte.Load(VELTEVIK_RutaInformes & "\Imp_CCompraCF.rpt")
            Else
                _Reporte.Load(VELTEVIK_RutaInformes & "\Imp_CCompra.rpt")
            End If

            _Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim aTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
            ' The same connection settings go to every table in the report.
            For Each aTable In _Reporte.Database.Tables
                myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                myConnectionInfo.UserID = VELTEVIK_Conn_usuario
                myConnectionInfo.Password = VELTEVIK_Conn_clave

                myTableLogonInfo = aTable.LogOnInfo
                myTableLogonInfo.ConnectionInfo = myConnectionInfo
                aTable.ApplyLogOnInfo(myTableLogonInfo)
                aTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Repoints each table to dbo in the configured database, keeping its name.
                aTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & aTable.Name
            Next

            _Reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            _Reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            ' Val turns an empty key into 0.
            _Reporte.SetParameterValue("@IdCCabeza", Val(TxtIdCCCabeza.Text))

            _Visor.CrystalReportViewer1.ReportSource = _Reporte
            _Visor.ShowDialog()
            _Reporte.Close()
            _Reporte.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The state history dialog receives document type, header key and agreement number.
    ''' </summary>
    Private Sub ButtonEstado_Click(sender As Object, e As EventArgs) Handles ButtonEstado.Click
        Dim Ventana As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "C.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCCCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroCCObra.Text)
        Ventana.ShowDialog()
    End Sub

    ''' <summary>
    ''' LlaveActual4 is "No" when the state is the literal "Terminado", otherwise "Si".
    ''' VELTEVIK_varstr1 brings back the chosen approval state.
    ''' </summary>
    Private Sub ButtonAprobado_Click(sender As Object, e As EventArgs) Handles ButtonAprobado.Click
        Dim Ventana As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "C.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCCCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroCCObra.Text)
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoCC.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        Ventana.ShowDialog()

        ' VELTEVIK_varstr1 is cleared before the dialog, so empty means nothing was chosen; only a
        ' different state is saved and logged.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                Graba_Notas("C.Compra", Val(TxtIdCCCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Convenio de Compra Nº" & TxtNroCCObra.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only approved agreements can change here. From aEstadoDoc(1) it asks twice before
    ''' terminating; from any other state it asks once before returning to pending. The same
    ''' procedure runs in both directions, with user and date.
    ''' </summary>
    Private Sub ButtonTerminar_Click(sender As Object, e As EventArgs) Handles ButtonTerminar.Click
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            MsgBox("Convenio no esta aprobado. No se puede terminar.")
            Exit Sub
        End If

        If TxtEstadoCC.Text = aEstadoDoc(1) Then
            If MsgBox("ATENCION. Esta opción dará por terminado el convenio inhabilitándolo para cualquier otro proceso. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If MsgBox("¿ Esta seguro de dar por Terminado el Convenio de Compra ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Else
            If MsgBox("¿ Esta seguro de volver a Pendiente el Convenio de Compra ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        Abre_Coneccion(False)
        Dim cmd15 As New SqlCommand("TORVEREX_compcccabeza_Terminar", Conn)
        cmd15.CommandType = CommandType.StoredProcedure
        Dim _cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10) : _cliente.Value = VELTEVIK_Cliente : cmd15.Parameters.Add(_cliente)
        Dim _empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10) : _empresa.Value = VELTEVIK_Empresa : cmd15.Parameters.Add(_empresa)
        Dim _tipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20) : _tipodoc.Value = "C.Compra" : cmd15.Parameters.Add(_tipodoc)
        Dim _IdDoc As New SqlParameter("@IdCCCabeza", SqlDbType.BigInt) : _IdDoc.Value = Val(TxtIdCCCabeza.Text) : cmd15.Parameters.Add(_IdDoc)
        Dim _usuario As New SqlParameter("@usuario", SqlDbType.VarChar, 20) : _usuario.Value = VELTEVIK_Usuario : cmd15.Parameters.Add(_usuario)
        ' VELTEVIK_Fecha is sent as text of at most 10 characters.
        Dim _fecha As New SqlParameter("@fecha", SqlDbType.VarChar, 10) : _fecha.Value = VELTEVIK_Fecha : cmd15.Parameters.Add(_fecha)
        Try
            Dim dr5 As SqlDataReader
            dr5 = cmd15.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Closed whether or not the procedure failed.
        Cierra_Coneccion()

        ' Rereads the header so TxtEstadoCC shows the state the procedure stored.
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Opens help without blocking, passing this form's name in LlaveActual.
    ''' </summary>
    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim Ventana As New FormAAyuda
        VELTEVIK_LlaveActual = "FormECompraCC"
        Ventana.Show()
    End Sub
End Class
