' Lets the user recompute the project-currency value of each payment on a treasury record, using
' the "UF" rate for the payment's due date. It then writes the new values back to the payment
' lines and shifts the paid totals of the linked financing line, and of the treasury header when
' its id is set, by the same difference. Load takes its context from VELTEVIK_ globals,
' Inicia_campos sets defaults and captions, and Llena_Campos reads the header and fills the
' financing and payment grids from stored procedures over the shared connection Conn. Recalcular
' and the grid's CellEndEdit handler fill ParidadAlVcto, PagadoReal and SaldoRecalculo per row and
' set or clear BLDatosValidos, which the save button needs to be true. Saving copies each grid row
' into hidden text boxes that ReGrabarPago reads, so those boxes carry the row between the two
' methods.
Option Compare Text

Public Class FormVIRecalculo

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual on load. In mode 3 of Activa_Campos the payments panel is
    ''' enabled only when this equals "Nuevo".
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Id of a row to bring into view. When nonzero, Llena_DetalleFinan looks it up in
    ''' idDetFinanciamiento and Llena_DetallePagos looks it up in IdDetTesoreria. Load resets it to
    ''' 0.
    ''' </summary>
    Public KeyBuscar As Int64
    Public KeyBuscar1 As Int64
    Public WModif_Detalle As Boolean
    Public WModif_Detalle1 As Boolean
    Public wppto As Int64
    Public wprecio As Double
    ''' <summary>
    ''' Taken from VELTEVIK_LlaveActual7 on load. The value "Tesoreria" disables the admin lookup
    ''' button.
    ''' </summary>
    Public XIdTipodesde As String
    ''' <summary>
    ''' Llena_Campos sets this to false on every load, so a freshly read record can't be saved
    ''' before it is recalculated.
    ''' </summary>
    Public BLDatosValidos As Boolean
    ''' <summary>
    ''' Calls ClearMemory each time the form is about to close.
    ''' </summary>
    Private Sub FormVIRecalculo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub
    ''' <summary>
    ''' Context comes from the VELTEVIK_ globals, which the caller fills before showing the form.
    ''' </summary>
    Private Sub FormVIRecalculo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdTesoreria.Text = VELTEVIK_LlaveActual
        XIdTipodesde = VELTEVIK_LlaveActual7
        KeyBuscar = 0
        KeyBuscar1 = 0
        wppto = 0
        WModif_Detalle = True
        WModif_Detalle1 = True
        ' Inicia_campos must run before Llena_Campos. It writes defaults (first movement type,
        ' first state values, totals of 0) that Llena_Campos then replaces from the header record.
        ' In the other order the loaded values would be lost.
        Call Inicia_campos()
        TxtNombre.Text = VELTEVIK_LlaveActual5
        TxtRut.Text = VELTEVIK_LlaveActual6
        TxtNroAdmin.Text = VELTEVIK_LlaveActual9
        TxtIdFinanciamiento.Text = VELTEVIK_LlaveActual2
        Call Llena_Campos()
        ' Mode 2 enables all three panels, so the form opens ready for editing.
        Call Activa_Campos(2)
        ' Under Option Compare Text "TESORERIA" also matches. Any other value, including an empty
        ' one, leaves the admin lookup enabled.
        If XIdTipodesde = "Tesoreria" Then
            ButtonAyudaAdmin.Enabled = False
        Else
            ButtonAyudaAdmin.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Puts the form into its default state: ids from the VELTEVIK_ globals, movement types and
    ''' states from the aTipoMovto, aEstadoDoc and aEstadoAprobado arrays, zero totals, and grid
    ''' captions and selection modes. The currency labels are set before the header loops because
    ''' those loops read them.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtIdTesoreria.Text = VELTEVIK_LlaveActual
        TxtIdFinanciamiento.Text = VELTEVIK_LlaveActual2
        TxtIdPer.Text = VELTEVIK_LlaveActual4
        TxtIdAdmin.Text = VELTEVIK_LlaveActual8
        Dim fecha As DateTime
        Dim ValorMoneda As Double
        Call ObtieneMaxValorMoneda(fecha, ValorMoneda, "UF")
        LblMonedaTOTPais.Text = "$"
        ' LblMonedaTotPag holds "UF" while the loops below append it to headers, so a header
        ' "Saldo" becomes "Saldo UF". The Peru branch later sets the label to "$", but the suffix
        ' has already been added by then, so that branch must rewrite those headers explicitly.
        LblMonedaTotPag.Text = "UF"
        DTPFecha.Value = VELTEVIK_Fecha
        CbTipoMov.Items.Clear()
        CbTipoMov.Items.Add(aTipoMovto(0))
        CbTipoMov.Items.Add(aTipoMovto(1))
        ' Index 0 is the default type. ReGrabarPago negates the old and new amounts when index 1
        ' is selected.
        CbTipoMov.SelectedIndex = 0
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ' The integer 0 becomes the text "0", so CDbl in Llena_Campos can read it back when there
        ' are no payment rows.
        TxtTotalPagos.Text = 0
        TxtTotalPagosPesos.Text = 0
        DGVParametros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVParametros.MultiSelect = False
        For Each column As DataGridViewColumn In DGVParametros.Columns
            ' With Option Compare Text these names match regardless of case, so columns named
            ' "Valor" or "Saldo" are caught too.
            If column.Name = "valorpagado" Or column.Name = "valor" Or column.Name = "saldo" Then
                column.HeaderText = column.HeaderText + " " + Trim(LblMonedaTotPag.Text)
            End If
        Next
        For Each column As DataGridViewColumn In DGVPagos.Columns
            If column.Name = "ValorCuotaMProy" Then
                column.HeaderText = column.HeaderText + " " + Trim(LblMonedaTotPag.Text)
            End If
            If column.Name = "ValorCuotaMPais" Then
                column.HeaderText = Trim(LblMonedaTOTPais.Text) + " " + column.HeaderText
            End If
        Next
        ' The format affects display only. The cell value is what ReGrabarPago later sends as the
        ' due-date text.
        DGVPagos.Columns("FechaVctoFin").DefaultCellStyle.Format = "d"
        DGVPagos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVPagos.MultiSelect = False
        ' Editing starts as soon as a cell gets focus, so leaving the cell raises CellEndEdit,
        ' where dates and rates are checked.
        DGVPagos.EditMode = DataGridViewEditMode.EditOnEnter
        TxtTotal.Text = 0
        TxtTotal1.Text = 0
        Label10.Text = VELTEVIK_NombreIdPersona
        ' For "Peru" the headers built above are replaced outright with the texts below, and the
        ' project-currency label becomes "$".
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            LblMonedaTotPag.Text = "$"
            DGVParametros.Columns("Valor").HeaderText = "Total ($)"
            DGVParametros.Columns("valorpagado").HeaderText = "Pagado ($)"
            DGVParametros.Columns("Saldo").HeaderText = "Saldo ($)"
            DGVPagos.Columns("ParidadAlVcto").HeaderText = "Tipo de Cambio al Vcto."
            DGVPagos.Columns("ValorCuotaMPais").HeaderText = "Pago (S/.)"
            DGVPagos.Columns("Paridad").HeaderText = "Tipo de Cambio"
            DGVPagos.Columns("ValorCuotaMProy").HeaderText = "Equivalente ($)"
        End If
    End Sub
    ''' <summary>
    ''' Sets panel availability by mode. Mode 1 is search (header only), mode 2 is edit (all
    ''' panels), and mode 3 is view (header and financing locked, payments open only for "Nuevo").
    ''' Any other value leaves the panels and caption as they were.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        Dim FunctionKey As String

        FunctionKey = "F11"
        If n = 1 Then
            PanelCabeza.Enabled = True
            PanelFinanciamiento.Enabled = False
            PanelPagos.Enabled = False
            LblAccion.Text = "Busqueda..."

        ElseIf n = 2 Then
            PanelCabeza.Enabled = True
            PanelFinanciamiento.Enabled = True
            PanelPagos.Enabled = True
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
            PanelFinanciamiento.Enabled = False
            ' IIf evaluates both arguments and returns an Object, which is converted to Boolean
            ' for Enabled.
            PanelPagos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            LblAccion.Text = "Vista"
        End If
    End Sub
    ''' <summary>
    ''' Loads the header fields when there is a treasury id, then both grids, then the payment
    ''' totals. The payment total decides whether Recalcular and Grabar are available.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim SQLcomx As SqlClient.SqlCommand
        Dim objRd As SqlClient.SqlDataReader

        ' Cabecera
        If Val(TxtIdTesoreria.Text) <> 0 Then
            ' The header is read only for a nonzero id. Val turns text such as "" or "abc" into 0,
            ' which skips this block.
            Call Abre_Coneccion(False)
            SQLcomx = New SqlClient.SqlCommand
            SQLcomx.CommandText = String.Format("exec TORVEREX_VITesoreriaCab_Editar @IdTesoreria")
            SQLcomx.Parameters.AddWithValue("@IdTesoreria", TxtIdTesoreria.Text)
            SQLcomx.Connection = Conn
            objRd = SQLcomx.ExecuteReader
            If objRd.Read Then
                ' DBNull values fall back to defaults: "01/01/1900" for the date, and empty text,
                ' "0" or 0 for the rest. IIf evaluates both branches, so each objRd(...) is read
                ' even when it is null.
                DTPFecha.Value = IIf(System.DBNull.Value.Equals(objRd("Fecha")), "01/01/1900", objRd("Fecha"))
                txtGlosa.Text = IIf(System.DBNull.Value.Equals(objRd("Glosa")), "", objRd("Glosa"))
                TxtNroMovto.Text = IIf(System.DBNull.Value.Equals(objRd("NroMovto")), "0", objRd("NroMovto"))
                TxtEstado.Text = IIf(System.DBNull.Value.Equals(objRd("Estado")), "", objRd("Estado"))
                TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(objRd("EstadoAprobado")), "", objRd("EstadoAprobado"))
                CbTipoMov.Text = IIf(System.DBNull.Value.Equals(objRd("TipoMov")), "", objRd("TipoMov"))
                TxtTotal.Text = IIf(System.DBNull.Value.Equals(objRd("TotalTesoreriaDetFinMP")), 0, objRd("TotalTesoreriaDetFinMP"))
                TxtTotal1.Text = IIf(System.DBNull.Value.Equals(objRd("TotalTesoreriaDetFinMPais")), 0, objRd("TotalTesoreriaDetFinMPais"))
                ' Reformats the raw value as a two-decimal number with grouping. For example,
                ' 1234.5 becomes "1,234.50" under a culture that groups with commas.
                TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
                TxtTotal1.Text = CDbl(TxtTotal1.Text).ToString("N2")
            End If
            objRd.Close()
            Call Cierra_Coneccion()
        End If

        'Detalle
        Call Llena_DetalleFinan()

        ' Fresh data has not been recalculated yet, so saving stays blocked until Recalcular runs.
        Me.BLDatosValidos = False
        Call Llena_DetallePagos()
        Call totalizaPagos()
        ' The total is N2 text from totalizaPagos, parsed back by CDbl with the current culture. A
        ' zero or negative sum, or no rows at all, leaves both buttons disabled.
        If CDbl(TxtTotalPagos.Text) > 0 Then
            ButtonRecalcular.Enabled = True
            ButtonGrabarDatos.Enabled = True
            DGVPagos.Focus()
        Else
            ButtonRecalcular.Enabled = False
            ButtonGrabarDatos.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills DGVParametros with the financing's detail lines. It returns at once, leaving the grid
    ''' as it was, when the financing id is 0.
    ''' </summary>
    Private Sub Llena_DetalleFinan()
        Dim DTDetallefin As DataTable
        Dim ADTDetallefin As SqlClient.SqlDataAdapter
        Dim Consulta As String
        Dim BS1 As BindingSource
        Dim n As Integer

        If Val(TxtIdFinanciamiento.Text) = 0 Then
            Exit Sub
        End If

        Call Abre_Coneccion(False)

        ' Val converts the text first, so "12abc" is sent as 12 and non-numeric text as 0.
        Consulta = "exec TORVEREX_VIFinanciamientoDet_Buscar '" & Val(TxtIdFinanciamiento.Text) & "'"

        ADTDetallefin = New SqlClient.SqlDataAdapter(Consulta, Conn)
        BS1 = New BindingSource
        DTDetallefin = New DataTable
        ADTDetallefin.Fill(DTDetallefin)
        BS1.DataSource = DTDetallefin
        ' Only the columns defined on the grid are shown. They bind to the table through their
        ' DataPropertyName.
        DGVParametros.AutoGenerateColumns = False
        ' Binding to the DataTable is enough for display. The grid is rebound to BS1 below only
        ' when a row must be positioned.
        DGVParametros.DataSource = BS1.DataSource
        DGVParametros.Refresh()
        Call Cierra_Coneccion()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when no row has that id, and the scroll below is then skipped.
            n = BS1.Find("idDetFinanciamiento", KeyBuscar)
            BS1.Position = n
            DGVParametros.DataSource = BS1
            If n >= 0 Then
                DGVParametros.FirstDisplayedScrollingRowIndex = n
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills DGVPagos with the payment lines that link this treasury record to the financing. The
    ''' same KeyBuscar positioning applies, matched against IdDetTesoreria.
    ''' </summary>
    Private Sub Llena_DetallePagos()
        Dim DTDetallefin1 As DataTable
        Dim ADTDetallefin1 As SqlClient.SqlDataAdapter
        Dim Consulta1 As String
        Dim n1 As Integer
        Dim BS2 As BindingSource

        If Val(TxtIdFinanciamiento.Text) = 0 Then
            Exit Sub
        End If

        Call Abre_Coneccion(False)
        ' Both ids pass through Val, so an empty treasury id is sent as 0.
        Consulta1 = "exec TORVEREX_VITesoreriaDetFin_Buscar2 " & Val(Me.TxtIdTesoreria.Text) & "," & Val(TxtIdFinanciamiento.Text)
        ADTDetallefin1 = New SqlClient.SqlDataAdapter(Consulta1, Conn)
        BS2 = New BindingSource
        DTDetallefin1 = New DataTable
        ADTDetallefin1.Fill(DTDetallefin1)
        BS2.DataSource = DTDetallefin1
        DGVPagos.DataSource = BS2.DataSource
        If KeyBuscar <> 0 Then
            n1 = BS2.Find("IdDetTesoreria", KeyBuscar)
            BS2.Position = n1
            DGVPagos.DataSource = BS2
            If n1 >= 0 Then
                DGVPagos.FirstDisplayedScrollingRowIndex = n1
            End If
        End If
        Call Cierra_Coneccion()
    End Sub
    Private Sub ButtonGrabarDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarDatos.Click
        ' BLDatosValidos is true only after Recalcular has run or after a previous save. A
        ' rejected date or rate in the grid, or a failed payment save, sets it back to false.
        If Not Me.BLDatosValidos Then
            MsgBox("Verifique datos de recalculo. Existen valores no validos.")
            Exit Sub
        End If

        Dim CantPagosAnt As Double
        Dim CantPagosNvo As Double
        CantPagosAnt = 0
        CantPagosNvo = 0

        ' The grid is disabled so that no cell edit, and so no CellEndEdit, can change rows while
        ' they are being written.
        DGVPagos.Enabled = False
        For I As Integer = 0 To DGVPagos.Rows.Count - 1 Step +1
            ' Each row is copied into the text boxes that ReGrabarPago reads. The id boxes are
            ' overwritten for each row, and ReGrabarPago may replace them with output ids, so
            ' afterwards they hold values from the last row.
            TxtIdTesoreria.Text = DGVPagos.Rows(I).Cells("IdTesoreria1").Value
            TxtIdDetTesoreria.Text = DGVPagos.Rows(I).Cells("IdDetTesoreria").Value
            txtIdDetFinanciamiento.Text = DGVPagos.Rows(I).Cells("IdDetFinan").Value
            TxtFechaVctoFin.Text = DGVPagos.Rows(I).Cells("FechaVctoFin").Value
            TxtParidadAlVcto.Text = DGVPagos.Rows(I).Cells("ParidadAlVcto").Value
            TxtPagadoReal.Text = DGVPagos.Rows(I).Cells("PagadoReal").Value
            Call ReGrabarPago()
            ' ReGrabarPago clears the flag when its payment write fails. The loop stops at that
            ' row, and rows already written stay written.
            If Not Me.BLDatosValidos Then
                DGVPagos.Enabled = True
                Exit Sub
            End If
        Next
        DGVPagos.Enabled = True
        Me.BLDatosValidos = True
        ' Only the financing grid is reloaded, so its paid amounts show the new sums. The payment
        ' grid keeps the recalculated values on screen.
        Call Llena_DetalleFinan()
        MsgBox("Datos Actualizados.")

    End Sub
    ''' <summary>
    ''' Writes one payment row back and carries the change into the totals that include it. It reads
    ''' the stored row by TxtIdDetTesoreria and saves it with the new due date, rate and
    ''' project-currency value from the text boxes. It then adds (new − old) to the financing line's
    ''' Valorpagado and to the header's TotalTesoreriaDetFinMP. Example: an old value of 10, a new
    ''' value of 9.5 and a Valorpagado of 100 give 100 − 10 + 9.5 = 99.5.
    ''' </summary>
    Private Sub ReGrabarPago()
        Dim SQLcomy As SqlClient.SqlCommand
        Dim objRd As SqlClient.SqlDataReader
        Dim objRd1 As SqlClient.SqlDataReader
        Dim ValorAntPagado As Double
        Dim ValorAntParidad As Double
        Dim ValorNvoParidad As Double

        SQLcomy = New SqlClient.SqlCommand
        Call Abre_Coneccion(False)

        ' Reads the payment row as stored. Fields the grid does not edit are passed through from
        ' this reader unchanged.
        SQLcomy.CommandText = String.Format("exec TORVEREX_VITesoreriaDetFin_Editar '" & Val(TxtIdDetTesoreria.Text) & "'")
        SQLcomy.Connection = Conn
        objRd = SQLcomy.ExecuteReader
        ' When no row exists for the id, nothing is written and the flag is left as it is, so the
        ' save loop moves on to the next row.
        If objRd.Read Then
            'Registro Detalle Pagos Actualizado
            Try
                Call Abre_Coneccion(False)
                Dim SqlCommand_VITesoreriaDetFin_Grabar As SqlClient.SqlCommand = New SqlClient.SqlCommand(
                  "TORVEREX_VITesoreriaDetFin_Grabar", Conn)

                SqlCommand_VITesoreriaDetFin_Grabar.CommandType = CommandType.StoredProcedure
                Dim Prm_VITesoreriaDetFin_Grabar_IdDetTesoreria = New SqlClient.SqlParameter("@IdDetTesoreria", SqlDbType.BigInt)
                Prm_VITesoreriaDetFin_Grabar_IdDetTesoreria.Value = objRd("IdDetTesoreria")
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_IdDetTesoreria)

                Dim Prm_VITesoreriaDetFin_Grabar_IdTesoreria = New SqlClient.SqlParameter("@IdTesoreria", SqlDbType.BigInt)
                Prm_VITesoreriaDetFin_Grabar_IdTesoreria.Value = objRd("IdTesoreria")
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_IdTesoreria)

                Dim Prm_VITesoreriaDetFin_Grabar_IdDetFinancimiento = New SqlClient.SqlParameter("@IdDetFinancimiento", SqlDbType.BigInt)
                Prm_VITesoreriaDetFin_Grabar_IdDetFinancimiento.Value = objRd("IdDetFinancimiento")
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_IdDetFinancimiento)

                Dim Prm_VITesoreriaDetFin_Grabar_Notas = New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 100)
                Prm_VITesoreriaDetFin_Grabar_Notas.Value = objRd("Notas")
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_Notas)

                Dim Prm_VITesoreriaDetFin_Grabar_FechaVctoFin = New SqlClient.SqlParameter("@FechaVctoFin", SqlDbType.VarChar, 10)
                ' The due date and the rate date come from the same text box, so the stored rate
                ' is tied to the new due date.
                Prm_VITesoreriaDetFin_Grabar_FechaVctoFin.Value = TxtFechaVctoFin.Text
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_FechaVctoFin)

                Dim Prm_VITesoreriaDetFin_Grabar_FechaParidad = New SqlClient.SqlParameter("@FechaParidad", SqlDbType.VarChar, 10)
                Prm_VITesoreriaDetFin_Grabar_FechaParidad.Value = TxtFechaVctoFin.Text
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_FechaParidad)

                Dim Prm_VITesoreriaDetFin_Grabar_Paridad = New SqlClient.SqlParameter("@Paridad", SqlDbType.Money)
                ' CDbl throws on empty or non-numeric text, and the catch below then stops the
                ' save.
                Prm_VITesoreriaDetFin_Grabar_Paridad.Value = CDbl(TxtParidadAlVcto.Text)
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_Paridad)

                Dim Prm_VITesoreriaDetFin_Grabar_ValorCuotaMProy = New SqlClient.SqlParameter("@ValorCuotaMProy", SqlDbType.Money)
                Prm_VITesoreriaDetFin_Grabar_ValorCuotaMProy.Value = CDbl(TxtPagadoReal.Text)
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_ValorCuotaMProy)

                Dim Prm_VITesoreriaDetFin_Grabar_ValorCuotaMPais = New SqlClient.SqlParameter("@ValorCuotaMPais", SqlDbType.Money)
                ' The country-currency amount is kept from the stored row. Only the
                ' project-currency side is recalculated.
                Prm_VITesoreriaDetFin_Grabar_ValorCuotaMPais.Value = objRd("ValorCuotaMPais")
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_ValorCuotaMPais)

                ' The first time a row is recalculated (ValorCambioInicial of 0), its current
                ' FechaParidad and Paridad are stored as the initial values. After that, the
                ' stored initial values are passed through unchanged, so the original rate
                ' survives later recalculations.
                If Val(objRd("ValorCambioInicial")) = 0 Then
                    Dim Prm_VITesoreriaDetFin_Grabar_FechaParidadInicial = New SqlClient.SqlParameter("@FechaParidadInicial", SqlDbType.VarChar, 10)
                    Prm_VITesoreriaDetFin_Grabar_FechaParidadInicial.Value = objRd("FechaParidad")
                    SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_FechaParidadInicial)

                    Dim Prm_VITesoreriaDetFin_Grabar_ValorCambioInicial = New SqlClient.SqlParameter("@ValorCambioInicial", SqlDbType.Money)
                    Prm_VITesoreriaDetFin_Grabar_ValorCambioInicial.Value = objRd("Paridad")
                    SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_ValorCambioInicial)
                Else
                    Dim Prm_VITesoreriaDetFin_Grabar_FechaParidadInicial = New SqlClient.SqlParameter("@FechaParidadInicial", SqlDbType.VarChar, 10)
                    Prm_VITesoreriaDetFin_Grabar_FechaParidadInicial.Value = objRd("FechaParidadInicial")
                    SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_FechaParidadInicial)

                    Dim Prm_VITesoreriaDetFin_Grabar_ValorCambioInicial = New SqlClient.SqlParameter("@ValorCambioInicial", SqlDbType.Money)
                    Prm_VITesoreriaDetFin_Grabar_ValorCambioInicial.Value = objRd("ValorCambioInicial")
                    SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_ValorCambioInicial)
                End If

                'Parametros de Salida
                Dim Prm_VITesoreriaDetFin_Grabar_IdDetTesoreriaAct = New SqlClient.SqlParameter("@IdDetTesoreriaAct", SqlDbType.BigInt)
                ' Receives the id of the written row, which then replaces TxtIdDetTesoreria.
                Prm_VITesoreriaDetFin_Grabar_IdDetTesoreriaAct.Direction = ParameterDirection.Output
                SqlCommand_VITesoreriaDetFin_Grabar.Parameters.Add(Prm_VITesoreriaDetFin_Grabar_IdDetTesoreriaAct)

                SqlCommand_VITesoreriaDetFin_Grabar.ExecuteReader()
                Call Cierra_Coneccion()
                TxtIdDetTesoreria.Text = Prm_VITesoreriaDetFin_Grabar_IdDetTesoreriaAct.Value

            Catch ex As Exception
                ' A failed payment write closes the reader and clears BLDatosValidos, which makes
                ' ButtonGrabarDatos stop its loop.
                MsgBox(ex.ToString)
                objRd.Close()
                Call Cierra_Coneccion()
                Me.BLDatosValidos = False
                Exit Sub
            End Try
            ' The reader still holds the row as it was before the write, so this is the old
            ' project-currency value. The totals below are shifted by the difference between it
            ' and PagadoReal.
            ValorAntParidad = objRd("ValorCuotaMProy")
            ValorNvoParidad = CDbl(TxtPagadoReal.Text)
            ' For the second movement type both amounts are negated, so the totals move the other
            ' way. With a Valorpagado of 100, an old value of 10 and a new value of 9.5, the
            ' result is 100 + 10 − 9.5 = 100.5.
            If Me.CbTipoMov.SelectedIndex = 1 Then
                ValorAntParidad = ValorAntParidad * -1
                ValorNvoParidad = ValorNvoParidad * -1
            End If

            'REGISTRO DETALLE FINANCIAMIENTO ACTUALIZADO
            Call Abre_Coneccion(False)
            SQLcomy = New SqlClient.SqlCommand
            ' The financing line is found through the IdDetFinan value copied from the grid row.
            SQLcomy.CommandText = String.Format("exec TORVEREX_VIFinanciamientoDet_Buscar1 '" & Val(txtIdDetFinanciamiento.Text) & "'")
            SQLcomy.Connection = Conn
            objRd1 = SQLcomy.ExecuteReader
            If objRd1.Read Then
                ' Valorpagado is adjusted by the difference rather than summed again, so the other
                ' payments on the same line keep their share.
                ValorAntPagado = objRd1("Valorpagado")
                ValorAntPagado = ValorAntPagado - ValorAntParidad
                ValorAntPagado = ValorAntPagado + ValorNvoParidad
                Try
                    Call Abre_Coneccion(False)
                    Dim Sql_VIFinanciamientoDet_Grabar As SqlClient.SqlCommand = New SqlClient.SqlCommand(
                             "TORVEREX_VIFinanciamientoDet_Grabar", Conn)

                    Sql_VIFinanciamientoDet_Grabar.CommandType = CommandType.StoredProcedure
                    Dim Prm_VIFinanciamientoDet_Grabar_IdFinanciamiento = New SqlClient.SqlParameter("@IdFinanciamiento", SqlDbType.BigInt)
                    Prm_VIFinanciamientoDet_Grabar_IdFinanciamiento.Value = objRd1("IdFinanciamiento")
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_IdFinanciamiento)

                    Dim Prm_VIFinanciamientoDet_Grabar_NombreFinanciamiento = New SqlClient.SqlParameter("@NombreFinanciamiento", SqlDbType.VarChar, 50)
                    Prm_VIFinanciamientoDet_Grabar_NombreFinanciamiento.Value = objRd1("NombreFinanciamiento")
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_NombreFinanciamiento)

                    Dim Prm_VIFinanciamientoDet_Grabar_TipoMov = New SqlClient.SqlParameter("@TipoMov", SqlDbType.VarChar, 10)
                    Prm_VIFinanciamientoDet_Grabar_TipoMov.Value = objRd1("TipoMov")
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_TipoMov)

                    Dim Prm_VIFinanciamientoDet_Grabar_Valor = New SqlClient.SqlParameter("@Valor", SqlDbType.Money)
                    Prm_VIFinanciamientoDet_Grabar_Valor.Value = objRd1("Valor")
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_Valor)

                    Dim Prm_VIFinanciamientoDet_Grabar_FechaVcto = New SqlClient.SqlParameter("@FechaVcto", SqlDbType.DateTime)
                    ' The financing line's due date is set to the payment's new due date, passed
                    ' as text to a DateTime parameter.
                    Prm_VIFinanciamientoDet_Grabar_FechaVcto.Value = TxtFechaVctoFin.Text
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_FechaVcto)

                    Dim Prm_VIFinanciamientoDet_Grabar_FormaPago = New SqlClient.SqlParameter("@FormaPago", SqlDbType.VarChar, 20)
                    Prm_VIFinanciamientoDet_Grabar_FormaPago.Value = objRd1("FormaPago")
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_FormaPago)

                    Dim Prm_VIFinanciamientoDet_Grabar_Valorpagado = New SqlClient.SqlParameter("@Valorpagado", SqlDbType.Money)
                    Prm_VIFinanciamientoDet_Grabar_Valorpagado.Value = ValorAntPagado
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_Valorpagado)

                    Dim Prm_VIFinanciamientoDet_Grabar_IdFinanciamientoDet = New SqlClient.SqlParameter("@IdFinanciamientoDet", SqlDbType.BigInt)
                    Prm_VIFinanciamientoDet_Grabar_IdFinanciamientoDet.Value = objRd1("IdDetFinanciamiento")
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_IdFinanciamientoDet)

                    Dim Prm_VIFinanciamientoDet_Grabar_IdFinanciamientoDetAct = New SqlClient.SqlParameter("@IdFinanciamientoDetAct", SqlDbType.Int)
                    Prm_VIFinanciamientoDet_Grabar_IdFinanciamientoDetAct.Direction = ParameterDirection.Output
                    Sql_VIFinanciamientoDet_Grabar.Parameters.Add(Prm_VIFinanciamientoDet_Grabar_IdFinanciamientoDetAct)

                    Sql_VIFinanciamientoDet_Grabar.ExecuteNonQuery()
                    txtIdDetFinanciamiento.Text = Prm_VIFinanciamientoDet_Grabar_IdFinanciamientoDetAct.Value
                    Call Cierra_Coneccion()
                Catch ex As Exception
                    ' A failure here only shows the message. BLDatosValidos is left as it is, so
                    ' the save loop continues with the next row.
                    MsgBox(ex.ToString)
                End Try
            End If
            objRd1.Close()

            'REGISTRO TESORERIA CABECERA ACTUALIZADO
            If Val(TxtIdTesoreria.Text) <> 0 Then
                Call Abre_Coneccion(False)
                SQLcomy = New SqlClient.SqlCommand
                SQLcomy.CommandText = String.Format("exec TORVEREX_VITesoreriaCab_Editar @IdTesoreria")
                SQLcomy.Parameters.AddWithValue("@IdTesoreria", TxtIdTesoreria.Text)
                SQLcomy.Connection = Conn
                objRd1 = SQLcomy.ExecuteReader
                If objRd1.Read Then
                    ' The header's project-currency total is shifted by the same difference.
                    ' TotalTesoreriaDetFinMPais is passed through unchanged because the country
                    ' amounts are not recalculated.
                    ValorAntPagado = objRd1("TotalTesoreriaDetFinMP")
                    ValorAntPagado = ValorAntPagado - ValorAntParidad
                    ValorAntPagado = ValorAntPagado + ValorNvoParidad
                    Try
                        Call Abre_Coneccion(False)
                        Dim SqlCommand_VITesoreriaCab_Grabar As SqlClient.SqlCommand = New SqlClient.SqlCommand(
                              "TORVEREX_VITesoreriaCab_Grabar", Conn)

                        SqlCommand_VITesoreriaCab_Grabar.CommandType = CommandType.StoredProcedure
                        Dim Prm_VITesoreriaCab_Grabar_IdAdmin = New SqlClient.SqlParameter("@IdAdmin", SqlDbType.BigInt)
                        Prm_VITesoreriaCab_Grabar_IdAdmin.Value = objRd1("IdAdmin")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_IdAdmin)

                        Dim Prm_VITesoreriaCab_Grabar_IdFinanciamiento = New SqlClient.SqlParameter("@IdFinanciamiento", SqlDbType.BigInt)
                        Prm_VITesoreriaCab_Grabar_IdFinanciamiento.Value = objRd1("IdFinanciamiento")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_IdFinanciamiento)

                        Dim Prm_VITesoreriaCab_Grabar_IdTesoreria = New SqlClient.SqlParameter("@IdTesoreria", SqlDbType.BigInt)
                        Prm_VITesoreriaCab_Grabar_IdTesoreria.Value = objRd1("IdTesoreria")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_IdTesoreria)

                        Dim Prm_VITesoreriaCab_Grabar_Fecha = New SqlClient.SqlParameter("@Fecha", SqlDbType.VarChar, 10)
                        Prm_VITesoreriaCab_Grabar_Fecha.Value = objRd1("Fecha")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_Fecha)

                        Dim Prm_VITesoreriaCab_Grabar_Glosa = New SqlClient.SqlParameter("@Glosa", SqlDbType.VarChar, 100)
                        Prm_VITesoreriaCab_Grabar_Glosa.Value = objRd1("Glosa")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_Glosa)

                        Dim Prm_VITesoreriaCab_Grabar_NroMovto = New SqlClient.SqlParameter("@NroMovto", SqlDbType.BigInt)
                        Prm_VITesoreriaCab_Grabar_NroMovto.Value = objRd1("NroMovto")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_NroMovto)

                        Dim Prm_VITesoreriaCab_Grabar_Estado = New SqlClient.SqlParameter("@Estado", SqlDbType.VarChar, 20)
                        Prm_VITesoreriaCab_Grabar_Estado.Value = objRd1("Estado")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_Estado)

                        Dim Prm_VITesoreriaCab_Grabar_EstadoAprobado = New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
                        Prm_VITesoreriaCab_Grabar_EstadoAprobado.Value = objRd1("EstadoAprobado")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_EstadoAprobado)

                        Dim Prm_VITesoreriaCab_Grabar_TipoMov As SqlClient.SqlParameter = New SqlClient.SqlParameter(
                           "@TipoMov", SqlDbType.VarChar, 10)
                        Prm_VITesoreriaCab_Grabar_TipoMov.Value = objRd1("TipoMov")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_TipoMov)

                        Dim Prm_VITesoreriaCab_Grabar_TotalTesoreriaDetFinMP = New SqlClient.SqlParameter("@TotalTesoreriaDetFinMP", SqlDbType.Money)
                        Prm_VITesoreriaCab_Grabar_TotalTesoreriaDetFinMP.Value = ValorAntPagado
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_TotalTesoreriaDetFinMP)

                        Dim Prm_VITesoreriaCab_Grabar_TotalTesoreriaDetFinMPais = New SqlClient.SqlParameter("@TotalTesoreriaDetFinMPais", SqlDbType.Money)
                        Prm_VITesoreriaCab_Grabar_TotalTesoreriaDetFinMPais.Value = objRd1("TotalTesoreriaDetFinMPais")
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_TotalTesoreriaDetFinMPais)

                        'Parametros de Salida
                        Dim Prm_VITesoreriaCab_Grabar_idTesoreriaAct = New SqlClient.SqlParameter("@idTesoreriaAct", SqlDbType.BigInt)
                        Prm_VITesoreriaCab_Grabar_idTesoreriaAct.Direction = ParameterDirection.Output
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_idTesoreriaAct)

                        Dim Prm_VITesoreriaCab_Grabar_NroTesoreriaAct = New SqlClient.SqlParameter("@NroTesoreriaAct", SqlDbType.BigInt)
                        Prm_VITesoreriaCab_Grabar_NroTesoreriaAct.Direction = ParameterDirection.Output
                        SqlCommand_VITesoreriaCab_Grabar.Parameters.Add(Prm_VITesoreriaCab_Grabar_NroTesoreriaAct)

                        SqlCommand_VITesoreriaCab_Grabar.ExecuteReader()
                        Call Cierra_Coneccion()

                        ' The header's output id and number are written back to the form.
                        TxtIdTesoreria.Text = Prm_VITesoreriaCab_Grabar_idTesoreriaAct.Value
                        TxtNroMovto.Text = Prm_VITesoreriaCab_Grabar_NroTesoreriaAct.Value
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                End If
                objRd1.Close()
                Call Cierra_Coneccion()
            End If

        End If
        ' Closes the first reader. It stays open across both total updates so that its old values
        ' can still be read after the payment write.
        objRd.Close()
        Call Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Sums ValorCuotaMProy and ValorCuotaMPais over every grid row as loaded. Only the
    ''' project-currency total is reformatted to N2; the country total stays as raw text.
    ''' </summary>
    Private Sub totalizaPagos()
        Dim totPagos As Double
        Dim totPagosPesos As Double

        totPagos = 0
        totPagosPesos = 0
        For i As Integer = 0 To DGVPagos.Rows.Count - 1 Step +1
            totPagos = totPagos + DGVPagos.Rows(i).Cells("ValorCuotaMProy").Value
            totPagosPesos = totPagosPesos + DGVPagos.Rows(i).Cells("ValorCuotaMPais").Value
        Next
        TxtTotalPagos.Text = totPagos
        TxtTotalPagosPesos.Text = totPagosPesos
        TxtTotalPagos.Text = CDbl(TxtTotalPagos.Text).ToString("N2")
    End Sub
    Private Sub totalizaPagosRecalculados()

    End Sub
    ''' <summary>
    ''' Opens FormEEstados for this treasury record. It passes the key "Tesoreria" and the treasury
    ''' id through the VELTEVIK_ globals, using Val, so an empty id becomes 0.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FormFinancimiento As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Tesoreria"
        VELTEVIK_LlaveActual2 = Val(TxtIdTesoreria.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdTesoreria.Text)
        FormFinancimiento.ShowDialog()
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormVIanciamiento1 As New FormAAyuda
        ' Sets the help key in VELTEVIK_LlaveActual and shows the help form modeless. The global
        ' keeps that value after this form returns.
        VELTEVIK_LlaveActual = "FormVITesoreriaE2"
        FormVIanciamiento1.Show()
    End Sub

    ''' <summary>
    ''' Records the clicked row's IdDetTesoreria. During a save this box is overwritten by each row
    ''' in turn.
    ''' </summary>
    Private Sub DGVPagos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVPagos.CellClick
        If Not IsNothing(DGVPagos.CurrentCell) Then
            If DGVPagos.CurrentCell.Selected Then
                TxtIdDetTesoreria.Text = DGVPagos("IdDetTesoreria", DGVPagos.CurrentCell.RowIndex).Value
            End If
        End If

    End Sub

    Private Sub ButtonRecalcular_Click(sender As Object, e As EventArgs) Handles ButtonRecalcular.Click
        Call Recalcular()
    End Sub
    ''' <summary>
    ''' Recomputes every payment row from its due date: ParidadAlVcto is the rate from
    ''' ObtieneValorMoneda, PagadoReal = ValorCuotaMPais / rate, and SaldoRecalculo = ValorCuota −
    ''' PagadoReal. Example: 350000 at a rate of 35000 gives 10, and with a ValorCuota of 12 the
    ''' balance is 2. Any rate typed by hand into ParidadAlVcto is replaced by the looked-up rate.
    ''' </summary>
    Private Sub Recalcular()
        Dim RUF As Double
        Dim CVUF As Double
        Dim SldoP As Double

        Dim totPagos As Double
        Dim totPagosPesos As Double

        totPagos = 0
        totPagosPesos = 0
        DGVPagos.Enabled = False
        For I As Integer = 0 To DGVPagos.Rows.Count - 1 Step +1
            'Trae valor paridad al fecha ingresada.
            RUF = 0
            RUF = ObtieneValorMoneda(DGVPagos.Rows(I).Cells("FechaVctoFin").Value, "UF")
            DGVPagos.Rows(I).Cells("ParidadAlVcto").Value = RUF

            'Valor Pagado Real
            CVUF = 0
            ' With no rate (0), PagadoReal is 0 and the balance is the full ValorCuota. Unlike
            ' CellEndEdit, no message is shown and the row still counts as valid.
            If RUF > 0 Then
                CVUF = CDbl(DGVPagos.Rows(I).Cells("ValorCuotaMPais").Value) / RUF
            End If
            DGVPagos.Rows(I).Cells("PagadoReal").Value = CVUF

            'Calcula Saldo
            SldoP = CDbl(DGVPagos.Rows(I).Cells("ValorCuota").Value) - CDbl(DGVPagos.Rows(I).Cells("PagadoReal").Value)
            DGVPagos.Rows(I).Cells("SaldoRecalculo").Value = SldoP

            totPagos = totPagos + CVUF
            totPagosPesos = totPagosPesos + DGVPagos.Rows(I).Cells("ValorCuotaMPais").Value
        Next
        DGVPagos.Enabled = True
        ' Set to true once all rows are done, whatever rates were found.
        Me.BLDatosValidos = True
        TxtTotalPagos.Text = totPagos
        TxtTotalPagosPesos.Text = totPagosPesos
        TxtTotalPagos.Text = CDbl(TxtTotalPagos.Text).ToString("N2")
        ' TxtTotal is taken from the N2 text just written, parsed back and reformatted. TxtTotal1
        ' keeps the raw country total.
        TxtTotal.Text = CDbl(TxtTotalPagos.Text)
        TxtTotal1.Text = CDbl(TxtTotalPagosPesos.Text)
        TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
    End Sub
    ''' <summary>
    ''' Handles an edit in the column at index 5 as a FechaVctoFin change and one at index 6 as a
    ''' ParidadAlVcto change; other columns are ignored. The tests go by position, so reordering the
    ''' grid's columns changes which edit runs which branch.
    ''' </summary>
    Private Sub DGVPagos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGVPagos.CellEndEdit
        Dim RUF As Double

        If IsNothing(DGVPagos.CurrentCell) Then Exit Sub
        If DGVPagos.CurrentCell.Selected Then
            If DGVPagos.CurrentCell.ColumnIndex = 5 Then
                ' A value that is not a date is rejected: the edit is cancelled and saving is
                ' blocked until Recalcular runs again.
                If Not IsDate(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("FechaVctoFin").Value) Then
                    MsgBox("Debe Ingresar Fecha Valida.")
                    DGVPagos.CancelEdit()
                    Me.BLDatosValidos = False
                    Exit Sub
                End If
                ' The date is rewritten as short-date text, which ReGrabarPago later sends as the
                ' due date.
                DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("FechaVctoFin").Value = FormatDateTime(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("FechaVctoFin").Value.ToString, DateFormat.ShortDate)

                'Trae valor paridad al fecha ingresada.
                RUF = 0
                RUF = ObtieneValorMoneda(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("FechaVctoFin").Value, "UF")
                DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ParidadAlVcto").Value = RUF

                'Valor Pagado Real
                If CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ParidadAlVcto").Value) > 0 Then
                    DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("PagadoReal").Value = CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ValorCuotaMPais").Value) / CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ParidadAlVcto").Value)
                Else
                    MsgBox("No existe valor de Paridad para fecha indicada.")
                    DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("PagadoReal").Value = 0
                    DGVPagos.CurrentCell = DGVPagos(DGVPagos.CurrentCell.ColumnIndex, DGVPagos.CurrentCell.RowIndex)
                    Me.BLDatosValidos = False
                    Exit Sub
                End If

                'Calcula Saldo
                DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("SaldoRecalculo").Value = CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ValorCuota").Value) - CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("PagadoReal").Value)

                Call totalizaPagosRecalculados()
            End If
            ' A typed rate is used as it is, with no lookup, and PagadoReal and the balance are
            ' recomputed from it. A valid edit does not set BLDatosValidos back to true, and
            ' Recalcular would replace the typed rate with the looked-up one. So a hand-entered
            ' rate reaches the save only if the flag is already true when it is typed.
            If DGVPagos.CurrentCell.ColumnIndex = 6 Then
                ' OrElse stops at the first failing test, so CDbl only sees a non-null numeric
                ' value. Anything null, non-numeric, or zero or below is refused.
                If IsDBNull(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ParidadAlVcto").Value) OrElse Not IsNumeric(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ParidadAlVcto").Value) OrElse CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ParidadAlVcto").Value) <= 0 Then
                    MsgBox("Ingrese Valor Paridad valido.")
                    DGVPagos.CurrentCell = DGVPagos(DGVPagos.CurrentCell.ColumnIndex, DGVPagos.CurrentCell.RowIndex)
                    DGVPagos.CancelEdit()
                    Me.BLDatosValidos = False
                    Exit Sub
                End If
                'Valor Pagado Real
                DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("PagadoReal").Value = CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ValorCuotaMPais").Value) / CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ParidadAlVcto").Value)
                'Calcula Saldo
                DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("SaldoRecalculo").Value = CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("ValorCuota").Value) - CDbl(DGVPagos.Rows(DGVPagos.CurrentCell.RowIndex).Cells("PagadoReal").Value)
                Call totalizaPagosRecalculados()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handling DataError keeps the grid from showing its own error dialog when a typed value can't
    ''' be stored. The edit is cancelled, so the cell goes back to its previous value.
    ''' </summary>
    Private Sub DGVPagos_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVPagos.DataError
        If IsNothing(DGVPagos.CurrentCell) Then Exit Sub
        If DGVPagos.CurrentCell.Selected Then
            DGVPagos.CancelEdit()
        End If
    End Sub

    Private Sub ButtonAyudaAdmin_Click(sender As Object, e As EventArgs) Handles ButtonAyudaAdmin.Click
        Dim FormVIAdmin1 As New FormVIAdminB
        Dim SQLcom As SqlClient.SqlCommand
        Dim objRd As SqlClient.SqlDataReader

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Admin"
        ' VELTEVIK_LlaveActual6 is reset before the dialog opens, because the dialog reads the VELTEVIK_
        ' globals for its context.
        VELTEVIK_LlaveActual6 = 0
        FormVIAdmin1.ShowDialog()

        ' The chosen admin comes back through the VELTEVIK_var globals that the dialog fills.
        TxtIdAdmin.Text = VELTEVIK_varnum1
        TxtNroAdmin.Text = VELTEVIK_varnum2
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtIdPer.Text = VELTEVIK_varnum3

        ' A positive admin id leads to that admin's financing being looked up and the whole form
        ' reloaded. An id of 0 or less changes only the text boxes above.
        If Val(TxtIdAdmin.Text) > 0 Then
            SQLcom = New SqlClient.SqlCommand
            Call Abre_Coneccion(False)
            SQLcom.CommandText = String.Format("exec TORVEREX_VIFinanciamientoCab_Editar @Cliente, @Empresa, '" & Val(TxtIdAdmin.Text) & "'")
            ' If(x, "") replaces Nothing with an empty string, so AddWithValue always gets a
            ' value.
            SQLcom.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            SQLcom.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            SQLcom.Connection = Conn
            objRd = SQLcom.ExecuteReader
            If objRd.Read Then
                ' A DBNull financing id becomes 0, which makes both grid fills in Llena_Campos
                ' return early.
                TxtIdFinanciamiento.Text = IIf(System.DBNull.Value.Equals(objRd("IdFinanciamiento")), 0, objRd("IdFinanciamiento"))
            End If
            objRd.Close()
            Call Cierra_Coneccion()
            ' Reloads the header for the current treasury id and both grids for the new financing
            ' id.
            Call Llena_Campos()
            Call Activa_Campos(2)
        End If
    End Sub

End Class
