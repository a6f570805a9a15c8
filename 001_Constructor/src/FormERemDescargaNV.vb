' Edits one header record, identified by the id in txtidremnv, holding a month, a year and an
' amount, along with its detail rows; each detail row links a sales-order header (IdOCabeza) with
' a percentage and a value. Load fills the header defaults and then the stored header, its detail
' grid (DGVBuscar) and totals, then resets the search filters and fills the sales-order grid
' (DataGridView1). Double-clicking a search row saves a new detail row through GRABARDETALLE, then
' reloads and recalculates. Every database step opens and closes the shared Conn through
' Abre_Coneccion and Cierra_Coneccion, and reads session values from the VELTEVIK_ globals.
' Details use the header id, so grabacabeza must return a nonzero id before any detail work is
' enabled.
Imports System.Data.SqlClient
Public Class FormERemDescargaNV

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual when the form loads.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' When nonzero, Buscar_Nota_Venta moves the binding to the search row whose IdOCabeza equals
    ''' this value and scrolls to it.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Both totals are Integer, so they keep the rounded sum. The shown totals are summed as
    ''' Double, so values 10.4 and 10.4 show as 20.80.
    ''' </summary>
    Public TotalPorcentaje As Integer = 0
    Public TotalValor As Integer = 0

    ''' <summary>
    ''' Defaults come first; Llena_Campos then overwrites them only if the procedure returns a
    ''' header row, so a new record keeps the defaults. The filters are reset before
    ''' Buscar_Nota_Venta reads them.
    ''' </summary>
    Private Sub FormERemDescargaNV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        txtidremnv.Text = VELTEVIK_LlaveActual
        Inicia_campos()
        Llena_Campos()
        Inicia_campos_Nota_Venta()
        Buscar_Nota_Venta()

        ' An id of "0" means the header is not yet saved; these four controls stay disabled until
        ' grabacabeza gets a nonzero id back and re-enables the same four.
        If txtidremnv.Text.Trim = "0" Then

            Button4.Enabled = False
            btn_Eliminar.Enabled = False
            DataGridView1.Enabled = False
            Button2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills DataGridView1 from the sales-order search procedure. Each filter control's text is
    ''' passed through as is, so an empty field is sent as "". The dates are sent as text in the
    ''' current culture's format.
    ''' </summary>
    Sub Buscar_Nota_Venta()
        Dim sql As String
        Abre_Coneccion(False)
        sql = "exec TORVEREX_VentaOCCabeza_buscar @cliente,@empresa,@obra,@desde,@hasta,@solicita,@nombre,@estadooc,@aprobado,@descripcion,@nrooc"

        Dim Da As New SqlDataAdapter(sql, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        Da.SelectCommand.Parameters.AddWithValue("@obra", IIf(comboObra.Text <> "", comboObra.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        Da.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        Da.SelectCommand.Parameters.AddWithValue("@solicita", IIf(TxtSolicita.Text <> "", TxtSolicita.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@estadooc", IIf(ComboEstadoOC.Text <> "", ComboEstadoOC.Text, ""))

        ' For these two VELTEVIK_varnum3 values, an empty approval filter searches "Aprobado" instead
        ' of all states.
        If VELTEVIK_varnum3 = 33 Or VELTEVIK_varnum3 = 52 Then
            Da.SelectCommand.Parameters.AddWithValue("@aprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, "Aprobado"))
        Else
            Da.SelectCommand.Parameters.AddWithValue("@aprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        End If

        Da.SelectCommand.Parameters.AddWithValue("@descripcion", IIf(TxtDescripcion.Text <> "", TxtDescripcion.Text, ""))
        ' A number box whose Val is 0 sends integer 0; otherwise the raw text is sent, so "12A"
        ' (Val 12) is passed as "12A".
        Da.SelectCommand.Parameters.AddWithValue("@nrooc", IIf(Val(TxtNroOCObra.Text) <> 0, TxtNroOCObra.Text, 0))

        Dim Bm As New BindingSource
        Dim Dt As New DataTable

        ' If Fill fails, the error is shown and Bm.DataSource stays Nothing, so the grid is
        ' cleared rather than left with old rows.
        Try
            Da.Fill(Dt)
            Bm.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()
        DataGridView1.DataSource = Bm.DataSource
        DataGridView1.Refresh()

        ' Nothing for a Long is 0, so a zero key skips the search. The grid is rebound to Bm
        ' itself so that its current row follows Bm.Position. It scrolls only when Find returns a
        ' row index, not -1.
        If Not KeyBuscar = Nothing Then
            Dim position As Integer = Bm.Find("IdOCabeza", KeyBuscar)
            Bm.Position = position
            DataGridView1.DataSource = Bm
            If position >= 0 Then
                DataGridView1.FirstDisplayedScrollingRowIndex = position
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the search filters and fills their lists. Index 0 of each combo is blank, so
    ''' SelectedIndex 2 on ComboEstadoOC selects aEstadoDoc(1).
    ''' </summary>
    Private Sub Inicia_campos_Nota_Venta()
        TxtNombre.Text = ""
        TxtSolicita.Text = ""
        comboObra.Text = ""
        ComboEstadoOC.Text = ""
        ComboEstadoAprobado.Text = ""
        ' The day and month are both 01, so this literal gives 1 January 2000 in either day-month
        ' order.
        DTPDesde.Value = CDate("01/01/2000")
        DTPHasta.Value = VELTEVIK_Fecha
        TxtDescripcion.Text = ""
        TxtNroOCObra.Text = 0

        ComboEstadoOC.Items.Clear()
        ComboEstadoOC.Items.Add("")
        ComboEstadoOC.Items.Add(aEstadoDoc(0))
        ComboEstadoOC.Items.Add(aEstadoDoc(1))
        ComboEstadoOC.Items.Add(aEstadoDoc(2))
        ComboEstadoOC.SelectedIndex = 2

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0
        ' The grid columns are looked up by name and index here, before Buscar_Nota_Venta binds
        ' any data, so they must already exist on DataGridView1; a missing name fails on .Visible.
        llena_Opcion()
        Llena_obra()
        ' Preset to the session obra, so the first search is filtered by it.
        comboObra.Text = VELTEVIK_Obra

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.MultiSelect = False
        DataGridView1.Columns.Item("ModoOC").Visible = False
        DataGridView1.Columns.Item("Total").Visible = False ' Total
        DataGridView1.Columns.Item("EstadoAprobado").Visible = False

        ' Replaces the SelectedIndex 0 set above, so the approval filter starts at
        ' aEstadoAprobado(2), which is list index 3.
        ComboEstadoAprobado.Text = aEstadoAprobado(2)

    End Sub

    ''' <summary>
    ''' Header defaults. The year list for a session year Y is blank, Y-1, Y, Y+1, Y+2, Y+3.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtEstado.Text = aEstadoDoc(0)
        CboObra.Text = ""
        txtMontoRem.Text = 0
        txtPorcentaje.Text = 0
        txtValorTotal.Text = 0

        cboAño.Items.Add("")
        cboAño.Items.Add(Year(VELTEVIK_Fecha) - 1)
        cboAño.Items.Add(Year(VELTEVIK_Fecha))
        cboAño.Items.Add(Year(VELTEVIK_Fecha) + 1)
        cboAño.Items.Add(Year(VELTEVIK_Fecha) + 2)
        cboAño.Items.Add(Year(VELTEVIK_Fecha) + 3)
        ' Index 2 is Year(VELTEVIK_Fecha), because index 0 is blank and index 1 is the year before.
        cboAño.SelectedIndex = 2
        cboMes.Items.Clear()
        cboMes.Items.Add("")
        cboMes.Items.Add("1")
        cboMes.Items.Add("2")
        cboMes.Items.Add("3")
        cboMes.Items.Add("4")
        cboMes.Items.Add("5")
        cboMes.Items.Add("6")
        cboMes.Items.Add("7")
        cboMes.Items.Add("8")
        cboMes.Items.Add("9")
        cboMes.Items.Add("10")
        cboMes.Items.Add("11")
        cboMes.Items.Add("12")
        ' Selected by text, so month 7 matches the item "7".
        cboMes.Text = Month(VELTEVIK_Fecha)
        ' The obra list is filled before CboObra.Text is set, so the session obra can match an
        ' entry.
        Llena_Obras()
        CboObra.Text = VELTEVIK_Obra

    End Sub

    ''' <summary>
    ''' Fills CboObra with the active obras for the session client and company. A blank row is
    ''' inserted at the top so that "" is a selectable value. The result must have an "Obra" column.
    ''' </summary>
    Private Sub Llena_Obras()
        Dim Da As SqlDataAdapter
        Dim sql As String
        Dim Dt As New DataTable
        Abre_Coneccion(False)
        sql = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"
        Da = New SqlDataAdapter(sql, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        Da.Fill(Dt)
        Dim MyRow As DataRow
        MyRow = Dt.NewRow()
        MyRow("Obra") = ""
        Dt.Rows.InsertAt(MyRow, 0)
        CboObra.DataSource = Dt

        CboObra.DisplayMember = "Obra"
        Cierra_Coneccion()

    End Sub

    Private Sub BtnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnActualizar.Click

        Actualizar()
    End Sub

    ''' <summary>
    ''' Reads the amount for the chosen month and year. If no row comes back, txtMontoRem keeps its
    ''' previous value. Either way it is reformatted with VELTEVIK_DecimalesMoneda digits; with 2
    ''' digits, 1234.5 shows as 1,234.50 in an en-US culture.
    ''' </summary>
    Private Sub Actualizar()
        Abre_Coneccion(False)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand()
        cmd.CommandText = "exec TORVEREX_RemDescargaRemNV_Editar @cliente,@empresa,@obra,@mes,@ano"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' The amount is read for the session's VELTEVIK_Obra, not for the obra shown in CboObra.
        cmd.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
        cmd.Parameters.AddWithValue("@mes", cboMes.Text)
        cmd.Parameters.AddWithValue("@ano", cboAño.Text)
        cmd.Connection = Conn
        Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
        If (reader.Read()) Then
            ' A database null becomes "0", so the CDbl below never receives DBNull and a null
            ' amount shows as 0.00.
            txtMontoRem.Text = IIf(DBNull.Value.Equals(reader("valor")), "0", reader("valor"))
        End If
        reader.Close()
        Cierra_Coneccion()
        txtMontoRem.Text = CDbl(txtMontoRem.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
    End Sub


    ''' <summary>
    ''' Loads the stored header for txtidremnv, mapping null columns to "0" or "". It then loads the
    ''' detail rows and totals. The detail load waits until the reader is closed and the connection
    ''' released, because Llena_Detalle opens its own.
    ''' </summary>
    Private Sub Llena_Campos()

        Abre_Coneccion(False)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand()
        cmd.CommandText = "exec TORVEREX_DescargaRemNotaVenta_Cabeza_editar @idremnv,@cliente,@empresa,@obra"
        cmd.Parameters.AddWithValue("@idremnv", txtidremnv.Text)
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
        cmd.Connection = Conn
        Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
        If (reader.Read()) Then
            cboAño.Text = CType(IIf(DBNull.Value.Equals(reader("año")), "0", reader("año")), String)
            cboMes.Text = CType(IIf(DBNull.Value.Equals(reader("mes")), "0", reader("mes")), String)
            CboObra.Text = CType(IIf(DBNull.Value.Equals(reader("obra")), "", reader("obra")), String)
            txtMontoRem.Text = CDbl(IIf(DBNull.Value.Equals(reader("monto")), "0", reader("monto"))).ToString("N" & VELTEVIK_DecimalesMoneda)
            TxtEstado.Text = CType(IIf(DBNull.Value.Equals(reader("estado")), "", reader("estado")), String)
        End If
        reader.Close()
        'calcula los totales porcentaje y valores
        Cierra_Coneccion()

        Llena_Detalle()

        ' Only sums the loaded rows; unlike calcular, it neither rewrites Valor nor saves
        ' anything.
        Cargarcalcular()

    End Sub

    ''' <summary>
    ''' Binds DGVBuscar to the detail rows of the current header. The id goes through Val, so
    ''' non-numeric text is sent as '0'. Other methods read the columns IdOCabeza, NroNotaVenta,
    ''' Porcentaje, Valor and idRemDetalleNV from this result.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim Da As New SqlDataAdapter("exec TORVEREX_DescargaRemuDetalle_editar '" & Val(txtidremnv.Text) & "'", Conn)
        Dim Bm As New BindingSource
        Dim Dt As New DataTable
        Da.Fill(Dt)
        Bm.DataSource = Dt
        DGVBuscar.DataSource = Bm.DataSource
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Requires a saved header and a session obra. The two globals are zeroed before the selection
    ''' dialog and read afterwards as the chosen sales order's id and number.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'se ingresa el detalle

        If Val(txtidremnv.Text) = 0 Then
            MsgBox("Debe Grabar Cabezera de la Descarga")
            Exit Sub
        End If

        If VELTEVIK_Obra = "" Then
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
            Exit Sub
        End If

        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        Dim f As New FormVNotaVentaB
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual9 = "Ventas"
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()

        ' Both branches end in the same save with 0 percent and 0 value; the loop only adds a
        ' duplicate check against the ids already in the grid.
        If DGVBuscar.Rows.Count = 0 Then
            GRABARDETALLE(VELTEVIK_varnum1, VELTEVIK_varnum2, 0, 0)

        Else

            For Each item As DataGridViewRow In DGVBuscar.Rows
                If item.Cells("IdOCabeza").Value = VELTEVIK_varnum1.ToString Then

                    MsgBox("Nota de Venta ya existe")
                    Exit Sub

                End If
            Next


            GRABARDETALLE(VELTEVIK_varnum1, VELTEVIK_varnum2, 0, 0)

        End If
        Llena_Detalle()
        calcular()
    End Sub

    ''' <summary>
    ''' Handles btn_Eliminar (not Button2). It deletes the detail row at the selected current cell,
    ''' identified by idRemDetalleNV.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Eliminar.Click
        'se elimina detallle
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
                    Exit Sub
                End If
                Abre_Coneccion(False)
                Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_DescargaRemuDetalle_eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim prmidremdetalle_nv As New SqlParameter("@idremdetallenv", SqlDbType.BigInt)
                prmidremdetalle_nv.Value = CInt(DGVBuscar.Item("idRemDetalleNV", DGVBuscar.CurrentCell.RowIndex).Value)
                cmd.Parameters.Add(prmidremdetalle_nv)
                Try
                    cmd.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
                ' Reloading, then calling calcular, recomputes and re-saves every remaining row
                ' against the current amount.
                Llena_Detalle()
                calcular()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Recomputes every detail row's value from the current amount and saves each row.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        calcular()

    End Sub

    ''' <summary>
    ''' Totals for display only. For example, rows with Porcentaje 30 and 70 show 100.00. Any
    ''' exception shows a generic message and leaves the previous totals in place.
    ''' </summary>
    Private Sub Cargarcalcular()
        Try
            Dim contador As Integer = 0
            Dim sumaPorcentaje As Double = 0
            Dim sumaValor As Double = 0
            For Each Item As DataGridViewRow In DGVBuscar.Rows
                contador += 1
                sumaPorcentaje += Val(Item.Cells("Porcentaje").Value)
                sumaValor += Val(Item.Cells("Valor").Value)

            Next
            TotalPorcentaje = sumaPorcentaje
            TotalValor = sumaValor
            txtPorcentaje.Text = sumaPorcentaje.ToString("N" & 2)
            txtValorTotal.Text = sumaValor.ToString("N" & 2)
        Catch ex As Exception
            MessageBox.Show("Error al calcular")
        End Try

    End Sub

    ''' <summary>
    ''' For each row, Valor = amount × Porcentaje / 100; an amount of 2000 at 25 gives 500. Writing
    ''' the Valor cell raises DGVBuscar_CellValueChanged, which may also save a row, and then the
    ''' row is saved explicitly.
    ''' </summary>
    Private Sub calcular()
        Dim sumaPorcentaje As Double = 0
        Dim sumaValor As Double = 0
        For Each Item As DataGridViewRow In DGVBuscar.Rows
            sumaPorcentaje += Val(Item.Cells("Porcentaje").Value)
            ' The amount text is N-formatted; Convert.ToDecimal parses it in the same culture,
            ' which accepts the group separators.
            Item.Cells("Valor").Value = Convert.ToDecimal(txtMontoRem.Text) * (Val(Item.Cells("Porcentaje").Value) / CDbl(100))
            sumaValor += Val(Item.Cells("Valor").Value)
            ' GRABARDETALLE takes the percentage as Integer, so VB rounds it to the nearest whole
            ' number, with .5 going to the even number; 12.5 is saved as 12.
            GRABARDETALLE(Item.Cells("IdOCabeza").Value, Item.Cells("NroNotaVenta").Value, Item.Cells("Porcentaje").Value, Item.Cells("Valor").Value)
        Next
        TotalPorcentaje = sumaPorcentaje
        TotalValor = sumaValor
        txtPorcentaje.Text = sumaPorcentaje.ToString("N" & 2)
        txtValorTotal.Text = sumaValor.ToString("N" & 2)

    End Sub

    ''' <summary>
    ''' Saves only the header. Detail rows are saved when they are added, edited or recalculated.
    ''' </summary>
    Private Sub BtnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGrabar.Click
        If grabacabeza() Then

            For Each item As DataGridViewRow In DGVBuscar.Rows

            Next

        End If

    End Sub

    Private Function grabacabeza() As Boolean
        Dim resultado As Boolean = False
        Try
            Abre_Coneccion(False)
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_DescargaRemNotaVenta_Cabeza_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Timeout is in seconds, so 15000 allows over four hours.
            cmd.CommandTimeout = 15000
            '------------------------------
            Dim total_Idremnv As New SqlParameter("@idremnv", SqlDbType.BigInt)
            total_Idremnv.Value = Val(txtidremnv.Text)
            cmd.Parameters.Add(total_Idremnv)
            '--------------------------
            Dim Pcliente_Idremnv As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            Pcliente_Idremnv.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(Pcliente_Idremnv)
            '--------------------------
            Dim Pempresa_Idremnv As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            Pempresa_Idremnv.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(Pempresa_Idremnv)
            '--------------------------
            Dim Pobra_Idremnv As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            Pobra_Idremnv.Value = VELTEVIK_Obra
            cmd.Parameters.Add(Pobra_Idremnv)
            '--------------------------
            Dim Pmes_Idremnv As New SqlParameter("@mes", SqlDbType.BigInt)
            Pmes_Idremnv.Value = Val(cboMes.Text)
            cmd.Parameters.Add(Pmes_Idremnv)

            Dim Pano_Idremnv As New SqlParameter("@ano", SqlDbType.VarChar, 10)
            Pano_Idremnv.Value = Val(cboAño.Text)
            cmd.Parameters.Add(Pano_Idremnv)

            Dim PValor_Idremnv As New SqlParameter("@monto", SqlDbType.Decimal, 10)
            PValor_Idremnv.Value = Convert.ToDecimal(txtMontoRem.Text)
            cmd.Parameters.Add(PValor_Idremnv)

            Dim Pidremnvact_prv As New SqlParameter("@Idremnvact", SqlDbType.BigInt)
            Pidremnvact_prv.Direction = ParameterDirection.Output
            cmd.Parameters.Add(Pidremnvact_prv)

            cmd.ExecuteNonQuery()
            txtidremnv.Text = Pidremnvact_prv.Value.ToString

            ' Re-enables the same four controls that Load disables for an unsaved header.
            If txtidremnv.Text.Trim <> "0" Then

                Button4.Enabled = True
                btn_Eliminar.Enabled = True
                DataGridView1.Enabled = True
                Button2.Enabled = True
            End If

            Cierra_Coneccion()
            resultado = True
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            resultado = False
        End Try
        Return resultado
    End Function

    ''' <summary>
    ''' Saves one detail row, keyed by the current header id and the sales-order id. The same
    ''' procedure is called for new rows (0 percent, 0 value) and for updated ones. Errors are
    ''' shown, and the connection is closed on both paths.
    ''' </summary>
    Private Sub GRABARDETALLE(ByVal IDNV As Long, ByVal NRONV As String, ByVal PORCENTAJE As Integer, ByVal VALOR As Decimal)

        Try
            Abre_Coneccion(False)
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_DescargaRemuDetalle", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prmcliente_irdtl As New SqlParameter("@IDREMNOTAVENTA", SqlDbType.BigInt)
            prmcliente_irdtl.Value = Val(txtidremnv.Text)
            Dim prmempresa_irdtl As New SqlParameter("@IdOCabeza", SqlDbType.BigInt)
            prmempresa_irdtl.Value = IDNV
            Dim prmidremdetalle_nv As New SqlParameter("@NroNotaVenta", SqlDbType.VarChar, 15)
            prmidremdetalle_nv.Value = NRONV
            Dim prmPORCENTAJE_nv As New SqlParameter("@Porcentaje", SqlDbType.Int)
            prmPORCENTAJE_nv.Value = PORCENTAJE
            Dim PRMTotal As New SqlParameter("@Valor", SqlDbType.Decimal)
            PRMTotal.Value = VALOR

            cmd.Parameters.Add(prmcliente_irdtl)
            cmd.Parameters.Add(prmempresa_irdtl)
            cmd.Parameters.Add(prmidremdetalle_nv)
            cmd.Parameters.Add(prmPORCENTAJE_nv)
            cmd.Parameters.Add(PRMTotal)
            cmd.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the row of DGVBuscar.CurrentCell when a Porcentaje or Valor cell changes. That is the
    ''' edited row for user edits, but it can be a different row when calcular assigns cells.
    ''' Exceptions are swallowed without a message.
    ''' </summary>
    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        Try

            If e.ColumnIndex = DGVBuscar.Columns("Porcentaje").Index Or e.ColumnIndex = DGVBuscar.Columns("Valor").Index Then
                If Not IsNothing(DGVBuscar.CurrentCell) Then

                    If DGVBuscar.CurrentCell.Selected Then
                        GRABARDETALLE(DGVBuscar.Item("IdOCabeza", DGVBuscar.CurrentCell.RowIndex).Value, DGVBuscar.Item("NroNotaVenta", DGVBuscar.CurrentCell.RowIndex).Value, DGVBuscar.Item("Porcentaje", DGVBuscar.CurrentCell.RowIndex).Value, DGVBuscar.Item("Valor", DGVBuscar.CurrentCell.RowIndex).Value)

                    End If
                End If
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Handles Button2. After confirmation it deletes the whole header by id and closes the form;
    ''' on error the form stays open.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_DescargaRemNotaVenta_eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim prmempresa_irdtl As New SqlParameter("@idremnv", SqlDbType.BigInt)
            prmempresa_irdtl.Value = Val(txtidremnv.Text)
            cmd.Parameters.Add(prmempresa_irdtl)
            cmd.ExecuteReader()
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reruns the search with the current filter values.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar_Nota_Venta()
    End Sub

    ''' <summary>
    ''' Same obra query as Llena_Obras, but it fills the search filter comboObra, again with a blank
    ''' first entry.
    ''' </summary>
    Private Sub Llena_obra()
        Dim Da As SqlDataAdapter
        Dim sql As String
        Dim Dt As New DataTable
        Abre_Coneccion(False)
        sql = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"
        Da = New SqlDataAdapter(sql, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        Da.Fill(Dt)
        Dim MyRow As DataRow
        MyRow = Dt.NewRow()
        MyRow("Obra") = ""
        Dt.Rows.InsertAt(MyRow, 0)
        comboObra.DataSource = Dt

        comboObra.DisplayMember = "Obra"
        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Reads the options for the session client and company and, from the first row only, labels
    ''' the obra field and grid column 13 as "Sucursal" or "Obra". The column is located by
    ''' position, so the grid must have at least 14 columns.
    ''' </summary>
    Private Sub llena_Opcion()

        Abre_Coneccion(False)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand()

        cmd.CommandText = "exec TORVEREX_opciones_editar @cliente,@empresa"
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Connection = Conn
        Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
        If (reader.Read()) Then

            If reader("NObraSucursal") = "Sucursal" Then
                Label5.Text = "Sucursal"
                DataGridView1.Columns.Item(13).HeaderText = "Sucursal"
            Else
                Label5.Text = "Obra"
                DataGridView1.Columns.Item(13).HeaderText = "Obra"
            End If

        End If
        reader.Close()
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Adds the selected sales order as a detail row with 0 percent and 0 value. This grid is
    ''' disabled while txtidremnv is "0", so this only runs for a saved header.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick

        Try
            If VELTEVIK_Obra = "" Then

                MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
                Exit Sub

            End If
            Dim IdOCabeza As Double = 0
            Dim TextNroOC As String = ""

            ' For the two client codes listed and these VELTEVIK_varnum3 values, a sales order whose
            ' EstadoOC is "Terminado" cannot be added.
            If (VELTEVIK_Cliente = "MIROTOR" Or VELTEVIK_Cliente = "PRISARIX") And (VELTEVIK_varnum3 = 33 Or VELTEVIK_varnum3 = 52) Then
                If DataGridView1.Item("EstadoOC", DataGridView1.CurrentCell.RowIndex).Value = "Terminado" Then
                    MsgBox("Nota de Venta con facturación anticipada y sin facturar, no puede continuar")
                    Exit Sub
                End If

                If Not IsNothing(DataGridView1.CurrentCell) Then
                    If DataGridView1.CurrentCell.Selected Then

                        ' The first grid column is taken as the sales-order id and saved as
                        ' @IdOCabeza.
                        IdOCabeza = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value
                        TextNroOC = DataGridView1.Item("NroOCObra", DataGridView1.CurrentCell.RowIndex).Value

                    End If
                End If
            Else

                If Not IsNothing(DataGridView1.CurrentCell) Then
                    If DataGridView1.CurrentCell.Selected Then

                        IdOCabeza = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value
                        TextNroOC = DataGridView1.Item("NroOCObra", DataGridView1.CurrentCell.RowIndex).Value

                    End If
                End If


            End If

            ' The id stays 0 when there is no current cell or it is not selected.
            If IdOCabeza = 0 Then
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If

            If DGVBuscar.Rows.Count = 0 Then
                GRABARDETALLE(IdOCabeza, TextNroOC, 0, 0)
            Else
                For Each item As DataGridViewRow In DGVBuscar.Rows
                    ' Compares against the id's text, so an id of 57 matches the cell value "57".
                    If item.Cells("IdOCabeza").Value = IdOCabeza.ToString Then
                        MsgBox("Nota de Venta ya existe")
                        Exit Sub
                    End If
                Next
                GRABARDETALLE(IdOCabeza, TextNroOC, 0, 0)
            End If
            ' Reloading and then recalculating gives the new row its value and re-saves all rows
            ' against the current amount.
            Llena_Detalle()
            calcular()
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message.ToString)
        End Try
    End Sub
End Class
