' Edits one machinery liquidation. It loads the liquidation header and its contract data from SQL
' Server, recomputes quantity, unit price and amounts through a stored procedure, and lists the
' consumption rows in a grid whose visible columns depend on the machine type. Load reads its keys
' from shared VELTEVIK_ variables, then runs recupera_moneda, Inicia_campos, Llena_Campos and
' Llena_CamposContrato; for an existing liquidation it also runs LLena_Consumo and calcula_totales
' before Activa_Campos picks mode 1 (create), 2 (edit) or 3 (view). The database routines share
' Conn, opening it with Abre_Coneccion and closing it with Cierra_Coneccion around each query;
' saving goes through Grabar, which recomputes totals first and takes back the id and number from
' the procedure. Option Compare Text makes every string equality in the class case-insensitive,
' including the machine type and approval state checks.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEMaqLiquidacion

    ''' <summary>
    ''' MOD_AccionActual starts as the caller's action in Load and is set to "Editar" after the save
    ''' and send buttons run; both fields are public, so code outside the class can read them.
    ''' </summary>
    Public MOD_AccionActual As String, MOD_LlaveActual As Object
    '
    Private Sub FormEMaqLiquidacion_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


    End Sub
    '
    Private Sub FormEMaqLiquidacion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub
    '
    Private Sub FormEMaqLiquidacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The caller passes its keys through the shared VELTEVIK_ variables, and they are read only
        ' here. The dialog buttons below overwrite the same variables before opening other forms.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' TxtIdMLiq decides the rest of Load: Val returns 0 for an empty or non-numeric key, and a
        ' zero id opens the form in create mode with no header query.
        TxtIdMLiq.Text = VELTEVIK_LlaveActual3       'filtra desde maquinaria
        ' TxtIdMaq is the contract key that recupera_moneda, Llena_CamposContrato, LLena_Consumo
        ' and calcula_totales all read, so it must be set before any of them runs.
        TxtIdMaq.Text = VELTEVIK_LlaveActual         'filtra desde maquinaria
        TxtTodo.Text = VELTEVIK_LlaveActual2         'filtra desde maquinaria
        ' TxtObra is used later as the obra for registering approvers, in the approval e-mail and
        ' in the audit note texts.
        TxtObra.Text = VELTEVIK_LlaveActual4         'filtra desde maquinaria
        ' Fills lblMoneda, which ButtonFacturar later hands to the invoicing form.
        recupera_moneda()
        '
        Inicia_campos()
        ' Must follow Inicia_campos: the defaults are written first and then overwritten by the
        ' stored row, and with a zero id the defaults stay as they are.
        Llena_Campos()
        ' Sets ComboTipoMaquina and txtTipoMinimo, which LLena_Consumo reads to choose the grid
        ' layout, so it has to run before LLena_Consumo.
        Llena_CamposContrato()
        ' An existing liquidation gets its consumption rows, fresh totals and view mode; a new one
        ' goes straight to create mode with an empty grid.
        If Val(TxtIdMLiq.Text) <> 0 Then
            LLena_Consumo()
            ' Replaces the stored quantity, unit price, subtotal and net shown by Llena_Campos
            ' with values recomputed for the current dates, while keeping the stored discount.
            calcula_totales()
            Activa_Campos(3)

        Else
            Activa_Campos(1)
        End If
        '
    End Sub
    '
    Private Sub LLena_Consumo()
        Dim McomandoDet As SqlCommand
        Dim MdataDet As SqlDataAdapter
        Dim MtablaDet As DataTable
        '
        Abre_Coneccion(False)
        ' Loads the consumption rows for this contract and liquidation and binds them to
        ' DGVTarifas; the column settings below address columns by position, so the result must
        ' keep its 21 columns in this order.
        McomandoDet = New SqlCommand("GPF_MaqLiquidacion_ConsumoTraer", Conn)
        McomandoDet.CommandType = CommandType.StoredProcedure
        ' Both ids go through Val, so for a new liquidation the procedure receives @IdMLiq 0.
        McomandoDet.Parameters.Add("@IdMaq", SqlDbType.BigInt).Value = Val(TxtIdMaq.Text)
        McomandoDet.Parameters.Add("@IdMLiq", SqlDbType.BigInt).Value = Val(TxtIdMLiq.Text)
        '
        Try
            MdataDet = New SqlDataAdapter(McomandoDet)
            MtablaDet = New DataTable()
            MdataDet.Fill(MtablaDet)
            ' Binding a new DataTable replaces whatever the grid showed before, so calling this
            ' again after a save reloads the grid.
            DGVTarifas.DataSource = MtablaDet
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The connection is closed in Finally whether or not the query failed; the column
            ' layout below runs in both cases.
            Cierra_Coneccion()
        End Try
        
        '

        If ComboTipoMaquina.Text = "Con Horómetro" Then
            ' The elapsed-days box and the daily-minimum panel are shown only when the contract's
            ' minimum type is "Mensual"; any other value hides both.
            If txtTipoMinimo.Text = "Mensual" Then
                TxtDiasCorridos.Visible = True
            Else
                TxtDiasCorridos.Visible = False
            End If
            If txtTipoMinimo.Text = "Mensual" Then
                PanelMinimoDia.Visible = True
            Else
                PanelMinimoDia.Visible = False
            End If
            ' The meter layout shows the operator and the entry and exit readings, and hides the
            ' four route columns 12 to 15.
            DGVTarifas.Columns(0).Visible = False           'idmaq
            DGVTarifas.Columns(1).Visible = True            'fecha
            DGVTarifas.Columns(2).Visible = True             'dia
            DGVTarifas.Columns(3).Visible = False            'idmliq
            DGVTarifas.Columns(4).Visible = True            'tipoConsumoMaq
            DGVTarifas.Columns(5).Visible = False            'tipoMaq
            DGVTarifas.Columns(6).Visible = True            'operador
            DGVTarifas.Columns(7).Visible = True            'tipo Mínimo
            DGVTarifas.Columns(8).Visible = True            'nbitacora
            DGVTarifas.Columns(9).Visible = True            'minimo
            DGVTarifas.Columns(10).Visible = True           'nentra
            DGVTarifas.Columns(11).Visible = True           'nsale
            DGVTarifas.Columns(12).Visible = False           'idmaqtray
            DGVTarifas.Columns(13).Visible = False           'tarifatray
            DGVTarifas.Columns(14).Visible = False           'Distancia
            DGVTarifas.Columns(15).Visible = False          'Capa Pala
            DGVTarifas.Columns(16).Visible = True           'Cantidad
            DGVTarifas.Columns(17).Visible = True           'Prei Unitario
            DGVTarifas.Columns(18).Visible = True           'total
            DGVTarifas.Columns(19).Visible = True           'notas
            DGVTarifas.Columns(20).Visible = True           'estado

        ElseIf ComboTipoMaquina.Text = "Otras" Then             ' Otras
            ' For "Otras" the operator and meter readings are hidden, and the panel stays hidden
            ' regardless of the minimum type.
            PanelMinimoDia.Visible = False
            DGVTarifas.Columns(0).Visible = False           'idmaq
            DGVTarifas.Columns(1).Visible = True            'fecha
            DGVTarifas.Columns(2).Visible = True             'dia
            DGVTarifas.Columns(3).Visible = False            'idmliq
            DGVTarifas.Columns(4).Visible = True            'tipoConsumoMaq
            DGVTarifas.Columns(5).Visible = False            'tipoMaq
            DGVTarifas.Columns(6).Visible = False            'operador
            DGVTarifas.Columns(7).Visible = True            'tipo Mínimo
            DGVTarifas.Columns(8).Visible = True            'nbitacora
            DGVTarifas.Columns(9).Visible = True            'minimo
            DGVTarifas.Columns(10).Visible = False           'nentra
            DGVTarifas.Columns(11).Visible = False           'nsale
            DGVTarifas.Columns(12).Visible = False           'idmaqtray
            DGVTarifas.Columns(13).Visible = False           'tarifatray
            DGVTarifas.Columns(14).Visible = False           'Distancia
            DGVTarifas.Columns(15).Visible = False          'Capa Pala
            DGVTarifas.Columns(16).Visible = True           'Cantidad
            DGVTarifas.Columns(17).Visible = True           'Prei Unitario
            DGVTarifas.Columns(18).Visible = True           'total
            DGVTarifas.Columns(19).Visible = True           'notas
            DGVTarifas.Columns(20).Visible = True           'estado
        Else                                                    ' Volquetas y acoplados
            ' The remaining layout shows the route id, route tariff and shovel capacity, and hides
            ' the minimum type, log number and meter readings.
            PanelMinimoDia.Visible = False
            DGVTarifas.Columns(0).Visible = False           'idmaq
            DGVTarifas.Columns(1).Visible = True            'fecha
            DGVTarifas.Columns(2).Visible = True             'dia
            DGVTarifas.Columns(3).Visible = False            'idmliq
            DGVTarifas.Columns(4).Visible = True            'tipoConsumoMaq
            DGVTarifas.Columns(5).Visible = False            'tipoMaq
            DGVTarifas.Columns(6).Visible = True            'operador
            DGVTarifas.Columns(7).Visible = False            'tipo Mínimo
            DGVTarifas.Columns(8).Visible = False            'nbitacora
            DGVTarifas.Columns(9).Visible = True            'minimo
            DGVTarifas.Columns(10).Visible = False           'nentra
            DGVTarifas.Columns(11).Visible = False           'nsale
            DGVTarifas.Columns(12).Visible = True           'idmaqtray
            DGVTarifas.Columns(13).Visible = True           'tarifatray
            DGVTarifas.Columns(14).Visible = False           'Distancia
            DGVTarifas.Columns(15).Visible = True          'Capa Pala
            DGVTarifas.Columns(16).Visible = True           'Cantidad
            DGVTarifas.Columns(17).Visible = True           'Prei Unitario
            DGVTarifas.Columns(18).Visible = True           'total
            DGVTarifas.Columns(19).Visible = True           'notas           
            DGVTarifas.Columns(20).Visible = True           'estado
        End If

        '
    End Sub
    '
    Private Sub Inicia_campos()
        ' Resets every header field: the three dates take VELTEVIK_Fecha, amounts become 0 and
        ' both states take the first entry of their arrays. Later assignments in this routine win,
        ' so TxtNumLiq ends empty and TxtDiasCorridos ends at 0.
        TxtNumLiq.Text = 0
        DTPdesde.Text = VELTEVIK_Fecha
        DTPFecha.Text = VELTEVIK_Fecha
        DtpHasta.Text = VELTEVIK_Fecha
        TxtCantAPagar.Text = 0

        TxtDiasCorridos.Text = ""
        txtSbTotal.Text = 0
        TxtDescuento.Text = 0
        txtNotas.Text = ""
        TxtNotasDescuento.Text = ""
        TxtNumLiq.Text = ""
        txtNeto.Text = 0
        TxtDiasCorridos.Text = 0
        txtCantHormetro.Text = 0
        txtCantMinima.Text = 0
        TxtFactorMinimo.Text = 0
        txtPUnitarios.Text = 0
        ' A TxtidCabeza of 0 marks the liquidation as not invoiced; ButtonEditar and ButtonEnviar
        ' refuse to act when it is nonzero.
        TxtidCabeza.Text = 0


        ' aEstadoDoc(0) is the state that ButtonEnviar moves on to aEstadoDoc(1).
        ' aEstadoAprobado(0) keeps ButtonAprobado disabled in Activa_Campos.
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        LabelObra.Text = VELTEVIK_NombreCR.Trim()

    End Sub
    '
    Private Sub Activa_Campos(ByVal n As Integer)
        ' Mode 1 unlocks the header and allows only saving. Mode 2 unlocks it again and allows
        ' save, attachments and notes, with new and delete gated by permissions. Mode 3 locks the
        ' header and enables print and invoice. Valida_Usuario("F21", n) is called with 2 for new,
        ' 3 for edit and send, and 4 for delete. Any other n changes only ButtonAprobado.
        If n = 1 Then 'Activar para Agregar *****************
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            '
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonNotas.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonFacturar.Enabled = False
            '
            PanelHorometro.Enabled = False
            ' PanelHorometro stays hidden in all three modes; only its Enabled flag differs.
            PanelHorometro.Visible = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then 'Activar para Editar da ingreso  ******************
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            '
            ButtonNuevo.Enabled = Valida_Usuario("F21", 2)
            ButtonEditar.Enabled = False
            ButtonEnviar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("F21", 4)
            ButtonAdjuntos.Enabled = True
            ButtonNotas.Enabled = True
            ButtonImprimir.Enabled = False
            ButtonFacturar.Enabled = False
            '
            PanelHorometro.Enabled = True
            PanelHorometro.Visible = False
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then 'Activar para Ver y Enviar  *************************
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            '
            ButtonNuevo.Enabled = Valida_Usuario("F21", 2)
            ButtonEditar.Enabled = Valida_Usuario("F21", 3)
            ButtonEnviar.Enabled = Valida_Usuario("F21", 3)
            ButtonEliminar.Enabled = Valida_Usuario("F21", 4)

            ButtonAdjuntos.Enabled = False
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            '

            ButtonImprimir.Enabled = True
            ButtonFacturar.Enabled = True

            '
            PanelHorometro.Enabled = False
            PanelHorometro.Visible = False
            LblAccion.Text = "Vista"

        End If
        '
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If
        '
    End Sub
    '
    Private Sub Llena_Campos()
        ' For a nonzero id, reads the saved header through TORVEREX_MaqLiquidacion_Editar. Null
        ' text and id columns become "" and null amounts become "0". If no row comes back, the
        ' current field values are kept.
        Dim Cmd As SqlCommand
        Dim Dr As SqlDataReader
        Dim Ds As New DataSet

        If Val(TxtIdMLiq.Text) <> 0 Then
            '
            Abre_Coneccion(False)
            Cmd = New SqlCommand
            ' The id is written into the command text as the number Val returns.
            Cmd.CommandText = String.Format("exec TORVEREX_MaqLiquidacion_Editar " & Val(TxtIdMLiq.Text))
            Cmd.Connection = Conn
            '
            Dr = Cmd.ExecuteReader
            If Dr.Read Then
                ' Each column uses the same pattern: DBNull.Value.Equals tests for a database null
                ' before the value is assigned.
                TxtIdMLiq.Text = IIf(DBNull.Value.Equals(Dr("IdMLiq")) = True, "", Dr("IdMLiq"))
                TxtIdMaq.Text = IIf(DBNull.Value.Equals(Dr("IdMaq")) = True, "", Dr("IdMaq"))
                TxtNumLiq.Text = IIf(DBNull.Value.Equals(Dr("NumLiq")) = True, "", Dr("NumLiq"))
                TxtNroMaq.Text = IIf(DBNull.Value.Equals(Dr("NroMaq")) = True, "", Dr("NroMaq"))
                DTPdesde.Text = IIf(DBNull.Value.Equals(Dr("Desde")) = True, "", Dr("Desde"))
                DtpHasta.Text = IIf(DBNull.Value.Equals(Dr("Hasta")) = True, "", Dr("Hasta"))
                DTPFecha.Text = IIf(DBNull.Value.Equals(Dr("Fecha")) = True, "", Dr("Fecha"))
                ' TxtCantAPagar first receives Cantidad and is overwritten by CantAPagar a few
                ' lines down, so CantAPagar is the value that stays.
                TxtCantAPagar.Text = IIf(DBNull.Value.Equals(Dr("Cantidad")) = True, "0", Dr("Cantidad"))

                TxtDiasCorridos.Text = IIf(DBNull.Value.Equals(Dr("DiasCorridos")) = True, "0", Dr("DiasCorridos"))
                txtSbTotal.Text = IIf(DBNull.Value.Equals(Dr("SbTotal")) = True, "0", Dr("SbTotal"))
                TxtCantAPagar.Text = IIf(DBNull.Value.Equals(Dr("CantAPagar")) = True, "0", Dr("CantAPagar"))
                TxtDescuento.Text = IIf(DBNull.Value.Equals(Dr("Descuento")) = True, "0", Dr("Descuento"))
                TxtNotasDescuento.Text = IIf(DBNull.Value.Equals(Dr("NotasDescuento")) = True, "", Dr("NotasDescuento"))
                txtNeto.Text = IIf(DBNull.Value.Equals(Dr("Neto")) = True, "0", Dr("Neto"))
                txtNotas.Text = IIf(DBNull.Value.Equals(Dr("Notas")) = True, "", Dr("Notas"))
                ' A nonzero IdCabeza here is the invoice link that blocks editing and sending.
                TxtidCabeza.Text = IIf(DBNull.Value.Equals(Dr("IdCabeza")) = True, "", Dr("IdCabeza"))

                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(Dr("EstadoAprobado")) = True, "", Dr("EstadoAprobado"))
                TxtEstado.Text = IIf(DBNull.Value.Equals(Dr("Estado")) = True, "", Dr("Estado"))
                txtCantMinima.Text = IIf(DBNull.Value.Equals(Dr("CantMinima")) = True, "", Dr("CantMinima"))
                txtCantHormetro.Text = IIf(DBNull.Value.Equals(Dr("CantHormetro")) = True, "", Dr("CantHormetro"))
                ' txtCantMinima is filled from CantMinima and then again from CantidadMinimo, so
                ' CantidadMinimo wins. When that column is null the box is left empty.
                txtCantMinima.Text = IIf(DBNull.Value.Equals(Dr("CantidadMinimo")) = True, "", Dr("CantidadMinimo"))
                TxtFactorMinimo.Text = IIf(DBNull.Value.Equals(Dr("FactorMinimo")) = True, "0", Dr("FactorMinimo"))
                '
                If IsNumeric(txtPUnitarios.Text) Then txtPUnitarios.Text = CDbl(txtPUnitarios.Text).ToString("N2")
                ' Values are rewritten with the "N2" format only when numeric. For example, 1234.5
                ' becomes "1,234.50" in a culture that uses comma grouping; an empty box stays
                ' empty.
                If IsNumeric(TxtCantAPagar.Text) Then TxtCantAPagar.Text = CDbl(TxtCantAPagar.Text).ToString("N2")
                If IsNumeric(txtSbTotal.Text) Then txtSbTotal.Text = CDbl(txtSbTotal.Text).ToString("N2")

                If IsNumeric(TxtDescuento.Text) Then TxtDescuento.Text = CDbl(TxtDescuento.Text).ToString("N2")
                If IsNumeric(txtNeto.Text) Then txtNeto.Text = CDbl(txtNeto.Text).ToString("N2")
                If IsNumeric(txtCantMinima.Text) Then txtCantMinima.Text = CDbl(txtCantMinima.Text).ToString("N2")
                If IsNumeric(txtCantHormetro.Text) Then txtCantHormetro.Text = CDbl(txtCantHormetro.Text).ToString("N2")
                If IsNumeric(TxtDiasCorridos.Text) Then TxtDiasCorridos.Text = CDbl(TxtDiasCorridos.Text).ToString("N2")

            End If
            ' The reader is closed before Cierra_Coneccion so the shared connection is free for
            ' the next query.
            Dr.Close()

            Cierra_Coneccion()
        End If
    End Sub
    '
    Private Sub Llena_CamposContrato()
        ' Reads the contract's unit, minimum type, minimum quantity and machine type through
        ' TORVEREX_MaqContrato_editar. Client and company are passed as parameters and the
        ' contract id is appended as a number.
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_MaqContrato_editar @Cliente,@Empresa," & Val(TxtIdMaq.Text))
        ' Concatenating with "" turns a Nothing value into an empty string, so AddWithValue always
        ' receives a string.
        cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        cmd.Connection = Conn
        '
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.Read Then
            TxtUnidad.Text = IIf(DBNull.Value.Equals(dr("Unidad")) = True, "", dr("Unidad"))
            ' A null minimum type shows as 0. Only a numeric value is reformatted with N2, so text
            ' such as "Mensual" is kept as it is for LLena_Consumo to compare.
            txtTipoMinimo.Text = IIf(DBNull.Value.Equals(dr("TipoMinimo")) = True, 0, dr("TipoMinimo"))         'tipo minimo
            txtcantMinimoOC.Text = IIf(DBNull.Value.Equals(dr("CantMinimo")) = True, 0, dr("CantMinimo"))  'cantidad minima
            ' A null machine type becomes "0". That matches neither "Con Horómetro" nor "Otras",
            ' so the grid and the report both use their last layout.
            ComboTipoMaquina.Text = IIf(DBNull.Value.Equals(dr("TipoMaquina")) = True, 0, dr("TipoMaquina"))
            '
            If IsNumeric(txtTipoMinimo.Text) Then txtTipoMinimo.Text = CDbl(txtTipoMinimo.Text).ToString("N2")
            If IsNumeric(txtcantMinimoOC.Text) Then txtcantMinimoOC.Text = CDbl(txtcantMinimoOC.Text).ToString("N2")

        End If
        dr.Close()
        Cierra_Coneccion()

        ' Runs after the contract reader and connection are closed, because it opens the shared
        ' connection itself.
        MaquinaTotalCantidades()

    End Sub
    '
    Private Sub Grabar()
        ' Totals are recomputed before any parameter is read, so the saved amounts match the
        ' current dates and consumption.
        calcula_totales()
        '
        Try
            Abre_Coneccion(False)

            ' @IdMLiq is 0 for a liquidation not yet saved. The procedure returns the id and
            ' number to keep through the two output parameters at the end.
            Dim it As New SqlCommand("TORVEREX_MaqLiquidacion_Grabar", Conn)
            it.CommandType = CommandType.StoredProcedure

            Dim p0 As New SqlParameter("@IdMLiq", SqlDbType.BigInt)
            p0.Value = Val(TxtIdMLiq.Text)
            it.Parameters.Add(p0)

            Dim p1 As New SqlParameter("@IdMaq", SqlDbType.BigInt)
            p1.Value = Val(TxtIdMaq.Text)
            it.Parameters.Add(p1)

            Dim p2 As New SqlParameter("@NumLiq", SqlDbType.BigInt)
            p2.Value = Val(TxtNumLiq.Text)
            it.Parameters.Add(p2)

            Dim p3 As New SqlParameter("@Desde", SqlDbType.VarChar, 10)
            ' The three dates are sent as the pickers' display text, so the procedure receives
            ' them in whatever format those controls are set to show.
            p3.Value = DTPdesde.Text
            it.Parameters.Add(p3)

            Dim p4 As New SqlParameter("@Hasta", SqlDbType.VarChar, 10)
            p4.Value = DtpHasta.Text
            it.Parameters.Add(p4)

            Dim p5 As New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            p5.Value = DTPFecha.Text
            it.Parameters.Add(p5)
            
            Dim p6 As New SqlParameter("@Cantidad", SqlDbType.Money)
            ' CDbl parses the N2 text back with the current culture, so "1,234.50" becomes 1234.5.
            ' Non-numeric text throws, and the Catch below shows the error.
            p6.Value = CDbl(TxtCantAPagar.Text)         'temporal, se calcula en el procedimiento almacendo
            it.Parameters.Add(p6)

            Dim p7 As New SqlParameter("@DiasCorridos", SqlDbType.Money)
            p7.Value = CDbl(TxtDiasCorridos.Text)       'temporal, se calcula en el procedimiento almacendo
            it.Parameters.Add(p7)


            Dim p8 As New SqlParameter("@SbTotal", SqlDbType.Money)
            p8.Value = CDbl(txtSbTotal.Text)       'temporal, se calcula en el procedimiento almacendo
            it.Parameters.Add(p8)

            Dim p9 As New SqlParameter("@CantAPagar", SqlDbType.Money)
            p9.Value = CDbl(TxtCantAPagar.Text)
            it.Parameters.Add(p9)

            Dim p10 As New SqlParameter("@Descuento", SqlDbType.Money)
            p10.Value = CDbl(TxtDescuento.Text)
            it.Parameters.Add(p10)

            Dim p11 As New SqlParameter("@NotasDescuento", SqlDbType.VarChar, 50)
            p11.Value = TxtNotasDescuento.Text
            it.Parameters.Add(p11)

            Dim p12 As New SqlParameter("@Neto", SqlDbType.Money)
            p12.Value = CDbl(txtNeto.Text)
            it.Parameters.Add(p12)

            Dim p13 As New SqlParameter("@Notas", SqlDbType.VarChar, 1000)
            p13.Value = txtNotas.Text
            it.Parameters.Add(p13)

            Dim p14 As New SqlParameter("@IdCabeza", SqlDbType.BigInt)
            p14.Value = Val(TxtidCabeza.Text)
            it.Parameters.Add(p14)

            Dim p15 As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            p15.Value = TxtEstadoAprobado.Text
            it.Parameters.Add(p15)

            Dim p16 As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            p16.Value = TxtEstado.Text
            it.Parameters.Add(p16)

            Dim p23 As New SqlParameter("@CantMinima", SqlDbType.Money)         'antes cantMinimo ahora CantMinimaOC
            ' @CantMinima and @CantidadMinimo both take txtCantMinima; if that box is empty, CDbl
            ' throws and the save stops in the Catch.
            p23.Value = CDbl(txtCantMinima.Text)
            it.Parameters.Add(p23)

            Dim p24 As New SqlParameter("@CantHormetro", SqlDbType.Money)
            p24.Value = CDbl(txtCantHormetro.Text)
            it.Parameters.Add(p24)

            Dim p25 As New SqlParameter("@CantidadMinimo", SqlDbType.Money)         ' este tambien es Cantidad minimo
            p25.Value = CDbl(txtCantMinima.Text)
            it.Parameters.Add(p25)

            Dim p26 As New SqlParameter("@FactorMinimo", SqlDbType.Money)
            p26.Value = CDbl(TxtFactorMinimo.Text)
            it.Parameters.Add(p26)

            ' Output parameters: once the procedure runs, they carry the liquidation's id and
            ' number.
            Dim p17 As New SqlParameter("@IdMLiqAct", SqlDbType.BigInt)
            p17.Direction = ParameterDirection.Output
            it.Parameters.Add(p17)

            Dim p18 As New SqlParameter("@NumLiqAct", SqlDbType.BigInt)
            p18.Direction = ParameterDirection.Output
            it.Parameters.Add(p18)

            it.ExecuteReader()
            Cierra_Coneccion()

            ' Later saves, sends, notes and reports all use the id and number taken from the
            ' output parameters here.
            TxtIdMLiq.Text = p17.Value
            TxtNumLiq.Text = p18.Value
            ' After a successful save the grid is reloaded and the form returns to view mode. If
            ' an exception occurs, both steps are skipped and the current mode stays.
            LLena_Consumo()
            Activa_Campos(3)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    '
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' State 1, which ButtonEnviar sets after mailing the approvers, and state 2 are both
        ' reset here. The pending state must be set before Grabar so the
        ' saved row carries it.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) OrElse TxtEstadoAprobado.Text = aEstadoAprobado(2) Then             'Si modifica doc  Aprobado pasa a estado pendiente
            TxtEstadoAprobado.Text = aEstadoAprobado(0)                 'tiene que ser antes de Graba
            ButtonAprobado.Enabled = False
            ' Uses the same kind string "Liquidacion Maq" and id that ButtonEnviar passes to
            ' Graba_Aprobadores.
            Borra_Aprobadores("Liquidacion Maq", Val(TxtIdMLiq.Text))
        End If
        '
        Grabar()
        ' Set even when Grabar has shown an error, because Grabar handles its own exceptions.
        MOD_AccionActual = "Editar"

    End Sub
    '
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A zero id makes Llena_Campos skip its query, so the Inicia_campos defaults remain.
        ' TxtIdMaq, the contract fields and the grid keep their values, so the new liquidation
        ' stays on the same contract.
        TxtIdMLiq.Text = 0
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)

    End Sub
    '
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        'multiuso doc de control permite edicion solo si no esta facturado
        If Val(TxtidCabeza.Text) <> 0 Then
            ' A linked invoice document, shown by a nonzero TxtidCabeza, blocks editing; otherwise
            ' the form enters mode 2.
            MsgBox("Liquidacion Facturada. No se puede editar.")
        Else
            Activa_Campos(2)
        End If
        
    End Sub
    '
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Dim McomandoDT As SqlCommand
        '
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        '
        If Control_Eliminacion("Liq.Maquinaria", TxtIdMLiq.Text) = "No" Then            'valida eliiminar con afectacion-uso del documento
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Exit Sub
        End If
        '
        Try
            Abre_Coneccion(False)
            McomandoDT = New SqlCommand("TORVEREX_MaqLiquidacion_Eliminar", Conn)
            McomandoDT.CommandType = CommandType.StoredProcedure
            '
            Dim p0 As New SqlParameter("@IdMliq", SqlDbType.BigInt)
            p0.Value = Val(TxtIdMLiq.Text)
            McomandoDT.Parameters.Add(p0)
            McomandoDT.ExecuteReader()
            '
            Cierra_Coneccion()
            ' The note is filed under "Maquinaria" with the contract id, because the liquidation
            ' row no longer exists. The form then closes.
            Graba_Notas("Maquinaria", Val(TxtIdMaq.Text), "Eliminar", "Elimina Maquinaria con Liquidacion  Nº" & TxtIdMLiq.Text & " Obra:" & VELTEVIK_Obra)
            Me.Close()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
    End Sub
    '
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim MiFormulario As New FormAAyuda
        ' The help form reads the form name from VELTEVIK_LlaveActual, so the name must be set
        ' before Show. Show is not modal, so this form stays usable.
        VELTEVIK_LlaveActual = "FormEMaqLiquidacion"
        MiFormulario.Show()
    End Sub
    '
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim MiFormulario As New FormEEstados
        '
        VELTEVIK_AccionActual = "Editar"
        ' The states dialog gets the document kind and the liquidation id, with the id in both
        ' LlaveActual2 and LlaveActual3. Nothing on this form is reloaded after the dialog closes.
        VELTEVIK_LlaveActual = "Liquidacion Maq"
        VELTEVIK_LlaveActual2 = Val(TxtIdMLiq.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdMLiq.Text)
        MiFormulario.ShowDialog()

    End Sub
    '
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim MiFormulario As New FormEEstadosAprob
        '
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Liquidacion Maq"
        VELTEVIK_LlaveActual2 = Val(TxtIdMLiq.Text)
        VELTEVIK_LlaveActual3 = Val(TxtIdMLiq.Text)
        ' LlaveActual4 is "No" when TxtEstado equals "Terminado", compared without case, and "Si"
        ' otherwise. LlaveActual5 carries a caption with the id.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = "Ingreso de Maquinaria: " & TxtIdMLiq.Text
        ' Cleared before the dialog so that an empty value afterwards means no state was chosen.
        VELTEVIK_varstr1 = ""
        MiFormulario.ShowDialog()
        '
        If VELTEVIK_varstr1 <> "" Then
            ' The form saves and logs only a real change. For example, if the dialog returns
            ' aEstadoAprobado(2) while the box holds aEstadoAprobado(1), the box is updated,
            ' Grabar stores it and a note records it.
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                Graba_Notas("Liquidacion Maq", Val(TxtIdMLiq.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ".Liquidación de Maquinaria Nº" & TxtNumLiq.Text & " " & VELTEVIK_NombreCR.Trim() & ":" & TxtObra.Text)
            End If
        End If
        '
    End Sub
    '
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim MiFormulario As New FormEAuditoria
        ' LlaveActual3 and LlaveActual4 are cleared so values left by other dialogs don't reach
        ' the audit form.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Liquidacion Maq"
        VELTEVIK_LlaveActual2 = Val(TxtIdMLiq.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        MiFormulario.ShowDialog()

    End Sub
    '
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim MiFormulario As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Liquidacion Maq"
        VELTEVIK_LlaveActual2 = Val(TxtIdMLiq.Text)
        ' The attachment form receives edit and delete rights as "Si" or "No", from permissions 3
        ' and 4.
        MiFormulario.MOD_EDITA = IIf(Valida_Usuario("F21", 3) = True, "Si", "No")
        MiFormulario.MOD_ELIMINA = IIf(Valida_Usuario("F21", 4) = True, "Si", "No")
        MiFormulario.ShowDialog()
    End Sub
    '
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        ' Sending needs a liquidation that is neither invoiced nor already in approval state 2. It
        ' registers approvers for the obra and e-mails them, then sets state 1.
        If Val(TxtidCabeza.Text) <> 0 Then
            MsgBox("Liquidacion Facturada. No se puede enviar.")
            Exit Sub
        Else
            If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
                Graba_Aprobadores(TxtObra.Text, "Liquidacion Maq", Val(TxtIdMLiq.Text), 0)
                Envia_Email_Aprobadores1(TxtObra.Text, "Liquidacion Maq", Val(TxtIdMLiq.Text), "Recuerde aprobar Liquidación de maquinaria N°" & TxtNumLiq.Text & " del contrato N°" & TxtNroMaq.Text & " de la obra " & TxtObra.Text & ", empresa " & VELTEVIK_Empresa)
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
                '
                If Llena_EstadoAprobado(VELTEVIK_Obra, "Liquidacion Maq") = aEstadoAprobado(2) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(2)
                Else
                    TxtEstadoAprobado.Text = aEstadoAprobado(1) ' Envidado a aprobar
                End If
                '
                ButtonAprobado.Enabled = True
            Else
                MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
                Exit Sub
            End If
        End If

        ' Only a document in its first state moves to aEstadoDoc(1) and is logged through
        ' Graba_Estados; later states are left alone.
        If TxtEstado.Text = aEstadoDoc(0) Then      ' Pendiente
            TxtEstado.Text = aEstadoDoc(1)          ' Por Terminar
            Graba_Estados("Liquidacion Maq", Val(TxtIdMLiq.Text), "Estado", TxtEstado.Text)
        End If
        '
        Grabar()
        ' The note is written after Grabar, so it carries the id and number as they stand after
        ' the save.
        Graba_Notas("Liquidacion Maq", Val(TxtIdMLiq.Text), "Envia", "Envia Mail Aprobadores Liquidacion Maq. Nº" & TxtNumLiq.Text & " " & VELTEVIK_NombreCR.Trim() & ":" & TxtObra.Text)
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")
    End Sub
    '
    Private Sub ButtonFacturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFacturar.Click
        Dim iddoc As Long = 0
        Dim tipodoc As String = ""
        Dim FormDoc As FormECompraDoc

        Dim cmd As SqlCommand
        Dim dr As SqlDataReader

        Abre_Coneccion(False)
        cmd = New SqlCommand
        ' Looks up the purchase document already linked to this liquidation. When no row is found,
        ' iddoc stays 0.
        cmd.CommandText = String.Format("exec TORVEREX_CompDocCabeza_buscarmaq @IdMLiq")
        cmd.Parameters.AddWithValue("@IdMLiq", TxtIdMLiq.Text)

        cmd.Connection = Conn
        dr = cmd.ExecuteReader
        If dr.Read Then
            iddoc = IIf(DBNull.Value.Equals(dr("IdCabeza")) = True, "", dr("IdCabeza"))
            tipodoc = IIf(DBNull.Value.Equals(dr("TipoDoc")) = True, "0", dr("TipoDoc"))
        End If
        dr.Close()
        Cierra_Coneccion()

        ' With no linked document, invoicing is offered only in approval state 2. For example, a
        ' liquidation still in state 1 gets the "Primero debe aprobar" message and nothing opens.
        If iddoc = 0 Then   '

            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                Dim MiFormulario As New FormEMaqFacturar

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Val(TxtIdMLiq.Text)

                ' The invoicing form receives the liquidation id and the contract currency that
                ' recupera_moneda found.
                VELTEVIK_LlaveActual2 = lblMoneda.Text

                MiFormulario.ShowDialog()
                ' Header, grid and totals are reloaded after the modal dialog, so anything the
                ' invoicing form saved shows up here.
                Llena_Campos()

                LLena_Consumo()
                calcula_totales()
            Else
                MsgBox("Primero debe aprobar Liquidación.")
                Exit Sub
            End If

        ElseIf iddoc <> 0 Then
            ' With a linked document, the form opens that document instead, passing its id and the
            ' kind "Liquidacion Maq". Afterwards only the header is reloaded.
            FormDoc = New FormECompraDoc

            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = iddoc
            VELTEVIK_LlaveActual2 = "Liquidacion Maq"
            FormDoc.ShowDialog()
            Llena_Campos()

        End If

    End Sub
    '
    Private Sub calcula_totales()
        ' Asks TORVEREX_MaqConsumoCab_Calcula for quantity, unit price, minimum and meter quantity
        ' for the contract over DTPdesde–DtpHasta. The dates are written into the command text
        ' from the pickers' Value, in the client's default date format.
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_MaqConsumoCab_Calcula " & Val(TxtIdMaq.Text) & ",'" & DTPdesde.Value & "','" & DtpHasta.Value & "',@IdMLiq")
        cmd.Parameters.AddWithValue("@IdMLiq", TxtIdMLiq.Text)
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader

        ' If the procedure returns no row, every amount box keeps its previous value.
        If dr.Read Then
            TxtCantAPagar.Text = IIf(DBNull.Value.Equals(dr("Cantidad")) = True, 0, dr("Cantidad"))
            txtPUnitarios.Text = IIf(DBNull.Value.Equals(dr("PUnitarios")) = True, 0, dr("PUnitarios"))
            txtCantMinima.Text = IIf(DBNull.Value.Equals(dr("minimo")) = True, 0, dr("minimo"))
            txtCantHormetro.Text = IIf(DBNull.Value.Equals(dr("CanHorometro")) = True, 0, dr("CanHorometro"))

            ' The subtotal is quantity times unit price, using the raw values just read. For
            ' example, 120 × 35.5 = 4260.
            txtSbTotal.Text = CDbl(TxtCantAPagar.Text) * CDbl(txtPUnitarios.Text)
            ' The discount entered is kept and Neto is SbTotal less that discount. A discount box
            ' that does not hold a number is set to 0.
            If Not IsNumeric(TxtDescuento.Text) Then TxtDescuento.Text = 0
            ' For example, a subtotal of 4260 and a discount text of "260.00" give a net of 4000.
            ' After formatting these show as "4,260.00" and "4,000.00".
            txtNeto.Text = CDbl(txtSbTotal.Text) - CDbl(TxtDescuento.Text)

            '
            If IsNumeric(txtCantHormetro.Text) Then txtCantHormetro.Text = CDbl(txtCantHormetro.Text).ToString("N2")
            If IsNumeric(txtPUnitarios.Text) Then txtPUnitarios.Text = CDbl(txtPUnitarios.Text).ToString("N2")
            If IsNumeric(TxtCantAPagar.Text) Then TxtCantAPagar.Text = CDbl(TxtCantAPagar.Text).ToString("N2")
            If IsNumeric(txtSbTotal.Text) Then txtSbTotal.Text = CDbl(txtSbTotal.Text).ToString("N2")
            '
            If IsNumeric(TxtDescuento.Text) Then TxtDescuento.Text = CDbl(TxtDescuento.Text).ToString("N2")
            If IsNumeric(txtNeto.Text) Then txtNeto.Text = CDbl(txtNeto.Text).ToString("N2")
            If IsNumeric(txtCantMinima.Text) Then txtCantMinima.Text = CDbl(txtCantMinima.Text).ToString("N2")
            '
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub
    '
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim Reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim MiFormulario As New FormInformes
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        '
        'definr que tipo de impresion tendra ligado a Estado aprobacion Liq. 
        If ComboTipoMaquina.Text = "Con Horómetro" Then
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                Reporte.Load(VELTEVIK_RutaInformes & "\Imp_Maq_Liquidacion1CF.rpt")
            Else
                Reporte.Load(VELTEVIK_RutaInformes & "\Imp_Maq_Liquidacion1SF.rpt")
            End If
        ElseIf ComboTipoMaquina.Text = "Otras" Then
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                Reporte.Load(VELTEVIK_RutaInformes & "\Imp_Maq_Liquidacion2CF.rpt")
            Else
                Reporte.Load(VELTEVIK_RutaInformes & "\Imp_Maq_Liquidacion2SF.rpt")
            End If
        Else
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                Reporte.Load(VELTEVIK_RutaInformes & "\Imp_Maq_Liquidacion3CF.rpt")
            Else
                Reporte.Load(VELTEVIK_RutaInformes & "\Imp_Maq_Liquidacion3SF.rpt")
            End If
        End If
        '
        Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        '  
        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        For Each Tabla In Reporte.Database.Tables
            With crConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
                Dim crTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = Tabla.LogOnInfo
                crTableLogonInfo.ConnectionInfo = crConnectionInfo
                Tabla.ApplyLogOnInfo(crTableLogonInfo)
                Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Points each table at VELTEVIK_Conn_bdatos.dbo.<table>, so the report reads the
                ' configured database rather than the one stored in the .rpt file.
                Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
            End With
        Next

        ' The report receives the liquidation id and the five contract totals that
        ' MaquinaTotalCantidades put in the labels; CDbl parses their N2 text back to numbers.
        Reporte.SetParameterValue("@IdMLiq", TxtIdMLiq.Text)
        Reporte.SetParameterValue("@CantMin2T", CDbl(lbl2t.Text))
        Reporte.SetParameterValue("@CantMin3T", CDbl(lbl3t.Text))
        Reporte.SetParameterValue("@DiasParaMin", CDbl(lbldiasmin.Text))
        Reporte.SetParameterValue("@PUSinOperador", CDbl(lblpusinop.Text))
        Reporte.SetParameterValue("@HoraExtra", CDbl(lblhextra.Text))
        MiFormulario.CrystalReportViewer1.ReportSource = Reporte
        MiFormulario.ShowDialog()
        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after it is no longer displayed.
        Reporte.Close()
        Reporte.Dispose()

    End Sub
    '
    Private Sub MaquinaTotalCantidades()
        ' Sums five minimum and rate columns over the purchase-order detail lines tied to this
        ' contract's tariffs. isnull counts a missing value as 0.
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim xsql As String
        '

        xsql = "select sum(isnull(a.CantMin2T,0)) as CantMin2T ,sum(isnull(a.CantMin3T,0))  as CantMin3T ,sum(isnull(a.DiasParaMin,0))  as DiasParaMin,sum(isnull(a.PUSinOperador,0)) as PUSinOperador ,sum(isnull(a.HoraExtra,0)) as HoraExtra  from compocdetalle b left join compocdetmaq a on a.IdODetalle=b.IdODetalle left join maqcontratotarifas c on b.idodetalle = c.idodetalle where c.idmaq = '" & Val(TxtIdMaq.Text) & "'"

        ' An aggregate query with no GROUP BY always returns one row. When nothing matches, each
        ' SUM is null, so the labels get "0" and display "0.00".
        Abre_Coneccion(False)
        cmd = New SqlCommand
        cmd.CommandText = xsql
        cmd.Connection = Conn
        dr = cmd.ExecuteReader
        If dr.Read Then
            lbl2t.Text = IIf(DBNull.Value.Equals(dr("CantMin2T")) = True, "0", dr("CantMin2T"))
            lbl3t.Text = IIf(DBNull.Value.Equals(dr("CantMin3T")) = True, "0", dr("CantMin3T"))
            lbldiasmin.Text = IIf(DBNull.Value.Equals(dr("DiasParaMin")) = True, "0", dr("DiasParaMin"))
            lblpusinop.Text = IIf(DBNull.Value.Equals(dr("PUSinOperador")) = True, "0", dr("PUSinOperador"))
            lblhextra.Text = IIf(DBNull.Value.Equals(dr("HoraExtra")) = True, "0", dr("HoraExtra"))
        End If
        dr.Close()
        Cierra_Coneccion()
        '
        If IsNumeric(lbl2t.Text) Then lbl2t.Text = CDbl(lbl2t.Text).ToString("N2")
        ' The labels are formatted only when numeric; ButtonImprimir parses them with CDbl.
        If IsNumeric(lbl3t.Text) Then lbl3t.Text = CDbl(lbl3t.Text).ToString("N2")
        If IsNumeric(lbldiasmin.Text) Then lbldiasmin.Text = CDbl(lbldiasmin.Text).ToString("N2")
        If IsNumeric(lblpusinop.Text) Then lblpusinop.Text = CDbl(lblpusinop.Text).ToString("N2")
        If IsNumeric(lblhextra.Text) Then lblhextra.Text = CDbl(lblhextra.Text).ToString("N2")

    End Sub
    '
    Private Sub recupera_moneda()
        ' Takes the currency of the first tariff row the server returns for the contract. It is
        ' skipped for contract id 0, and a null currency becomes 0.
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader

        If Val(TxtIdMaq.Text) <> 0 Then
            '
            Abre_Coneccion(False)
            cmd = New SqlCommand
            cmd.CommandText = String.Format("select top 1 moneda from maqcontratotarifas  where IdMaq = " & Val(TxtIdMaq.Text))
            cmd.Connection = Conn
            '
            dr = cmd.ExecuteReader
            If dr.Read Then
                lblMoneda.Text = IIf(DBNull.Value.Equals(dr("moneda")) = True, 0, dr("moneda"))
            End If
            dr.Close()

            Cierra_Coneccion()
        End If

    End Sub

End Class
