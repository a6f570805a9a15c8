' Searches guides through one of two stored procedures into GrillaFact, and
' ButtonSeleccionar_Click merges the ticked guides that share a grouping key before writing them.
' A second chain, started by EXPORTA_CONTABILIDAD, checks accounts and document numbers, copies a
' saved invoice into the accounting book and centralizes it. Database steps open the shared Conn
' with Abre_Coneccion and close it with Cierra_Coneccion after use. Values move between methods as
' control text: the rate in TxtCambio, the currency in TxtMoneda and the payment form in
' TxtFormaPago. Every converted amount needs a numeric TxtCambio. Option Compare Text makes string
' = and <> case-insensitive throughout, so "mirotor" and "MIROTOR" match the same client code.
Option Compare Text
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient

''' <summary>
''' Lists guides by filter and turns the checked ones into invoices: one header, reference and set
''' of lines per grouping key, saved through stored procedures. Shared state travels in VELTEVIK_
''' globals.
''' </summary>
Public Class FormBFacturaDoc

    Public MOD_AccionActual As String
    ''' <summary>
    ''' When nonzero, Buscar and BuscarImportador look up the row whose IdCabeza equals it after
    ''' filling. Load resets it to 0 before its first search, so a value set by a caller before the
    ''' form shows does not reach that search.
    ''' </summary>
    Public KeyBuscar As Long
    Public widper As Long
    Public desde As String = ""
    ''' <summary>
    ''' Preset type text. When it is not empty, Inicia_campos copies it into ComboTipoDoc.Text, so
    ''' the first search in Load filters by it. Load then refills the combo and selects index 0 or
    ''' 1.
    ''' </summary>
    Public xtipodoc As String
    ''' <summary>
    ''' parDoc and CambioAMonedaEmp hold the two columns calcularcambio reads for the chosen
    ''' currency and date. They are Object so they can hold either a number or "" when the column is
    ''' DBNull.
    ''' </summary>
    Dim parDoc As Object = ""
    Dim CambioAMonedaEmp As Object = ""


    ''' <summary>
    ''' Inicia_campos runs first because it clears and refills the filter controls the search reads.
    ''' The date range is then replaced, and ComboTipoDoc is refilled only after the search, so
    ''' Buscar sees the type text Inicia_campos left (xtipodoc or "").
    ''' </summary>
    Private Sub FormFacturaDocB_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0

        Inicia_campos()
        ' These replace the 01/01/2000 to VELTEVIK_Fecha range set in Inicia_campos. Both come
        ' back as text and are assigned through the pickers' Text, so they must parse as dates in
        ' the current culture.
        Dim xdesde As String = Fechas_Retornar_Desde()
        DTPDesde.Text = xdesde.ToString()

        Dim xhasta As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = xhasta.ToString()
        ' For the two client codes tested here, the form starts on the importer search and hides
        ' the import button; all other clients start on the sales-guide search. Option Compare
        ' Text makes this test match regardless of case.
        If VELTEVIK_Cliente = "mirotor" Or VELTEVIK_Cliente = "prisarix" Then
            BuscarImportador()
            btnImportar.Visible = False
        Else
            Buscar()
        End If


        ' For those client codes the list comes from llena_tiposMIROTOR and index 1 is selected,
        ' which needs at least two rows in the result. llena_tipos already selects index 0 itself,
        ' so the Else branch repeats that choice.
        If VELTEVIK_Cliente = "mirotor" Or VELTEVIK_Cliente = "prisarix" Then
            llena_tiposMIROTOR()
            ComboTipoDoc.SelectedIndex = 1
        Else
            llena_tipos()
            ComboTipoDoc.SelectedIndex = 0
        End If


        Chequea_Existencia_Cuentas()

    End Sub

    ''' <summary>
    ''' Chooses the search by the selected type's text: the sales-guide type goes to Buscar and the
    ''' electronic dispatch guide type to BuscarImportador. Any other selection, or none, leaves the
    ''' grid as it is. Both texts are compared case-insensitively under Option Compare Text.
    ''' </summary>
    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        If ComboTipoDoc.SelectedItem = "GDp.Venta" Then
            Buscar()
        ElseIf ComboTipoDoc.SelectedItem = "Guía de Despacho Electrónica" Then
            BuscarImportador()
        End If

    End Sub

    ''' <summary>
    ''' Runs the sales-guide search procedure with positional arguments and binds the resulting
    ''' table to GrillaFact. Only the document number is written into the command text; every other
    ''' filter is a parameter, and the literal '' and trailing 0 fill fixed positions. A failed Fill
    ''' shows the exception and leaves the BindingSource with no data source, so the grid is bound
    ''' to Nothing and shows no rows. The connection is closed after the Try in both outcomes.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim SQLstring As String
        Dim oData2 As SqlDataAdapter
        Dim oTable2 As DataTable

        SQLstring = "exec TORVEREX_VentaDocCabeza_buscar2 @cliente,@empresa"

        ' Val reads the leading number from the box, so "123abc" gives 123 and "abc" or "" give 0.
        ' 0 is also the value Inicia_campos puts in the box.
        SQLstring = SQLstring & "," & IIf(Val(TxtNroDoc.Text) <> 0, Val(TxtNroDoc.Text), 0)
        SQLstring = SQLstring & ",@obra"
        SQLstring = SQLstring & ",@desde"
        SQLstring = SQLstring & ",@hasta"
        SQLstring = SQLstring & ",''"
        SQLstring = SQLstring & ",@nombre"
        SQLstring = SQLstring & ",@estado"
        SQLstring = SQLstring & ",''"
        SQLstring = SQLstring & ",''"
        SQLstring = SQLstring & ",@tipodoc"
        SQLstring = SQLstring & ",0"
        oData2 = New SqlDataAdapter(SQLstring, Conn)
        oData2.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        oData2.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        oData2.SelectCommand.Parameters.AddWithValue("@obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        ' CStr of a Date is never empty, so the IIf always passes the date. The procedure receives
        ' the range as text formatted in the current culture, not as Date parameters.
        oData2.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        oData2.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        oData2.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        oData2.SelectCommand.Parameters.AddWithValue("@estado", IIf(ComboEstadoOC.Text <> "", ComboEstadoOC.Text, ""))
        ' The "Seleccione DTE" placeholder is sent as an empty type, so the placeholder text
        ' itself never reaches the procedure.
        oData2.SelectCommand.Parameters.AddWithValue("@tipodoc", IIf(ComboTipoDoc.Text <> "Seleccione DTE", ComboTipoDoc.Text, ""))

        Dim oSource As New BindingSource()
        oTable2 = New DataTable
        Try
            oData2.Fill(oTable2)
            oSource.DataSource = oTable2

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

        Cierra_Coneccion()
        GrillaFact.DataSource = oSource.DataSource
        GrillaFact.Refresh()
        If KeyBuscar <> 0 Then
            Dim i As Integer = oSource.Find("IdCabeza", KeyBuscar)
            oSource.Position = i
        End If


    End Sub

    ''' <summary>
    ''' Follows the same flow as Buscar against the importer search procedure. It sends no
    ''' document-type argument, so its positional list ends one item earlier, and the type combo
    ''' plays no part in this search.
    ''' </summary>
    Private Sub BuscarImportador()

        Abre_Coneccion(False)

        Dim SQLstring As String
        Dim oData2 As SqlDataAdapter
        Dim oTable2 As DataTable

        SQLstring = "exec TORVEREX_VentaDocCabezaFA_buscar2 @cliente,@empresa"

        SQLstring = SQLstring & "," & IIf(Val(TxtNroDoc.Text) <> 0, Val(TxtNroDoc.Text), 0)
        SQLstring = SQLstring & ",@obra"
        SQLstring = SQLstring & ",@desde"
        SQLstring = SQLstring & ",@hasta"
        SQLstring = SQLstring & ",''"
        SQLstring = SQLstring & ",@nombre"
        SQLstring = SQLstring & ",@estado"
        SQLstring = SQLstring & ",''"
        SQLstring = SQLstring & ",''"
        SQLstring = SQLstring & ",0"
        oData2 = New SqlDataAdapter(SQLstring, Conn)
        oData2.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        oData2.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        oData2.SelectCommand.Parameters.AddWithValue("@obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        oData2.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        oData2.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        oData2.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        oData2.SelectCommand.Parameters.AddWithValue("@estado", IIf(ComboEstadoOC.Text <> "", ComboEstadoOC.Text, ""))

        Dim oSource As New BindingSource()
        oTable2 = New DataTable
        Try
            oData2.Fill(oTable2)
            oSource.DataSource = oTable2

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

        Cierra_Coneccion()
        GrillaFact.DataSource = oSource.DataSource
        GrillaFact.Refresh()
        If KeyBuscar <> 0 Then
            Dim i As Integer = oSource.Find("IdCabeza", KeyBuscar)
            oSource.Position = i
        End If


    End Sub

    ''' <summary>
    ''' Resets the filters before the first search. DTPFechaDoc, set here to VELTEVIK_Fecha, is also
    ''' the emission date GrabarCabeza sends and the date calcularcambio uses to look up the rate.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNroDoc.Text = 0
        TxtNombre.Text = ""
        ComboObra.Text = ""
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha
        DTPFechaDoc.Value = VELTEVIK_Fecha

        ' These eight entries last only until Load calls llena_tipos or llena_tiposMIROTOR, which
        ' clear the list and fill it from the database.
        ComboTipoDoc.Items.Clear()
        ComboTipoDoc.Items.Add(aTipoDocV(0))
        ComboTipoDoc.Items.Add(aTipoDocV(1))
        ComboTipoDoc.Items.Add(aTipoDocV(2))
        ComboTipoDoc.Items.Add(aTipoDocV(3))
        ComboTipoDoc.Items.Add(aTipoDocV(4))
        ComboTipoDoc.Items.Add(aTipoDocV(5))
        ComboTipoDoc.Items.Add(aTipoDocV(6))
        ComboTipoDoc.Items.Add(aTipoDocV(7))

        ' Index 0 is selected by default. If the user picks index 1, ButtonSeleccionar_Click
        ' refuses to invoice.
        ComboEstadoOC.Items.Clear()
        ComboEstadoOC.Items.Add(aEstadoLinea(0))
        ComboEstadoOC.Items.Add(aEstadoLinea(1))
        ComboEstadoOC.SelectedIndex = 0

        ComboTipoDoc.Text = ""

        If xtipodoc <> "" Then
            ComboTipoDoc.Text = xtipodoc
        End If

        Llena_Obras()
        ' ComboObra is disabled in the designer, so the obra filter stays at VELTEVIK_Obra.
        ComboObra.Text = VELTEVIK_Obra
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub

    ''' <summary>
    ''' Fills the type list with every TipoDoc of book LVG for VELTEVIK_Pais, in the order the query
    ''' returns them. Setting SelectedIndex to 0 requires at least one row; an empty result raises
    ''' ArgumentOutOfRangeException, which Load does not catch.
    ''' </summary>
    Private Sub llena_tipos()

        Dim oData As DataTable : Dim oRow As DataRow


        Dim oTipo As New TipoDoc()

        oData = oTipo.TipoDocDataTable("Select TipoDoc from Admin_TipoDoc where libro = 'LVG' and Pais = '" & VELTEVIK_Pais & "'")

        ComboTipoDoc.Items.Clear()

        For Each oRow In oData.Rows
            ComboTipoDoc.Items.Add(oRow.Item("TipoDoc"))
        Next

        ComboTipoDoc.DisplayMember = "TipoDoc"
        ComboTipoDoc.ValueMember = "TipoDoc"
        ComboTipoDoc.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Builds the type list from the LVG types for the country plus the glosa with Tipo '14' and
    ''' codigo '52' for the current client and company. UNION drops rows that appear in both parts.
    ''' Only the names go into the list and nothing is selected here, so Load selects index 1
    ''' afterwards.
    ''' </summary>
    Private Sub llena_tiposMIROTOR()

        Dim oData As DataTable : Dim oRow As DataRow


        Dim oTipo As New TipoDoc()

        oData = oTipo.TipoDocDataTable("Select TipoDoc,CodigoDoc from Admin_TipoDoc where libro = 'LVG' and Pais = '" & VELTEVIK_Pais & "' union " &
                                       "SELECT Nombre AS TipoDoc ,Codigo AS CodigoDoc FROM mglosas1 WHERE Cliente='" & VELTEVIK_Cliente & "' AND empresa='" & VELTEVIK_Empresa & "' AND Tipo='14' AND codigo='52'")
        ComboTipoDoc.Items.Clear()

        For Each oRow In oData.Rows
            ComboTipoDoc.Items.Add(oRow.Item("TipoDoc"))
        Next
        ComboTipoDoc.DisplayMember = "TipoDoc"
        ComboTipoDoc.ValueMember = "CodigoDoc"

    End Sub

    ''' <summary>
    ''' Binds ComboObra to the obras the procedure returns for the current client and company, with
    ''' both text and value taken from the Obra column. There is no Try here, so a failed Fill
    ''' propagates into Inicia_campos and Load.
    ''' </summary>
    Private Sub Llena_Obras()
        Dim MyAdaptadorObras As SqlDataAdapter
        Dim MyDataSetObras As DataSet
        Dim SQLstring As String
        MyDataSetObras = New DataSet
        SQLstring = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"
        Abre_Coneccion(False)

        MyAdaptadorObras = New SqlDataAdapter(SQLstring, Conn)
        MyAdaptadorObras.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        MyAdaptadorObras.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        MyAdaptadorObras.Fill(MyDataSetObras, "obras")

        ComboObra.DataSource = MyDataSetObras.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()

    End Sub


    ''' <summary>
    ''' Opens the import form modally, then reloads with Buscar, the sales-guide search, whatever
    ''' type is selected. Load hides this button on the importer paths, and so does an importer
    ''' invoicing run.
    ''' </summary>
    Private Sub btnImportar_Click(sender As System.Object, e As System.EventArgs) Handles btnImportar.Click
        Dim Cargar As New FormEGuiaVentaImporta()

        Cargar.ShowDialog()
        Buscar()
        GrillaFact.Refresh()
    End Sub

    ''' <summary>
    ''' FormBGlosas exchanges data through globals: VELTEVIK_LlaveActual picks the list and VELTEVIK_varstr1
    ''' returns the choice. Clearing it first makes a cancelled dialog return "", and calcularcambio
    ''' then does nothing.
    ''' </summary>
    Private Sub btnayudamoneda_Click(sender As System.Object, e As System.EventArgs) Handles btnayudamoneda.Click
        Dim Cargar As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        ' VELTEVIK_AccionActual is global; Load copied it into MOD_AccionActual before any dialog
        ' changed it.
        VELTEVIK_AccionActual = "Seleccionar"
        Cargar.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1
        calcularcambio()

    End Sub

    ''' <summary>
    ''' Loads the exchange rate for TxtMoneda on DTPFechaDoc's date and writes it to TxtCambio,
    ''' which GrabarCabeza, GrabarDetalle and Trasladar_Documento multiply by. With no currency
    ''' chosen it does nothing, and TxtCambio keeps its previous text.
    ''' </summary>
    Private Sub calcularcambio()
        If TxtMoneda.Text <> "" Then
            Abre_Coneccion(False)
            Dim oCommand As New SqlCommand()
            Dim oReader As SqlDataReader
            ' The text starts with the procedure name and has no EXEC. SQL Server runs a batch
            ' whose first statement is a procedure name as a call, so this plain text command
            ' works. String.Format has no placeholders here and returns the text unchanged.
            oCommand.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @cliente,@empresa,@moneda,@fecha")
            oCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            oCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
            oCommand.Parameters.AddWithValue("@moneda", TxtMoneda.Text)
            oCommand.Parameters.AddWithValue("@fecha", CStr(DTPFechaDoc.Value))
            oCommand.Connection = Conn
            oReader = oCommand.ExecuteReader()
            ' Only the first row is read. With no row for that currency and date, parDoc falls
            ' back to 1 and CambioAMonedaEmp to 0. The check below treats 0 as not negative, so
            ' TxtCambio becomes 1 shown with five decimals.
            If oReader.Read Then
                ' A DBNull column is stored as "". Val("") is 0, so an empty CambioAMonedaEmp
                ' takes the parDoc branch below. There, CDbl("") raises InvalidCastException,
                ' which neither this method nor btnayudamoneda_Click catches.
                parDoc = IIf(DBNull.Value.Equals(oReader("parDoc")), "", oReader("parDoc"))
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(oReader("CombioAMonedaEmp")), "", oReader("CombioAMonedaEmp"))
            Else
                TxtCambio.Text = 1
                parDoc = 1
                CambioAMonedaEmp = 0
            End If
            oReader.Close()
            Cierra_Coneccion()
            ' A negative CambioAMonedaEmp forces a rate of 1. Otherwise parDoc is shown with five
            ' decimals, e.g. 912.3456789 becomes 912.34568 in the culture's separators. The text
            ' is read back later with CDbl in the same culture.
            If Val(CambioAMonedaEmp) < 0 Then
                TxtCambio.Text = CDbl(1).ToString("N5")
            Else
                TxtCambio.Text = CDbl(parDoc)

                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N5")
            End If


        End If
    End Sub



    Private Function GrabarCabeza(ByVal oRegistro As DataRow) As Integer
        ' The indexes read below assume the persona was found, so that the split gives RUT, name,
        ' activity, payment form, address, commune and province at 0 to 6. Without that row only
        ' the address part is present: index 0 holds the address and index 4 is out of range. That
        ' IndexOutOfRangeException occurs inside the Try, so the header is not written and 0 is
        ' returned.
        Dim xdatosPer() As String = ObtieneDatosIdPer(oRegistro("idPer").ToString).Split("|")
        ' The IVA option is a percentage. An option value of 19 gives a factor of 0.19 for the IVA
        ' and total below, while @TasaIVA is sent undivided.
        Dim vivanum As Double = Lee_Opciones("IVA") / 100

        Try
            Abre_Coneccion(False)
            Dim oComd As SqlCommand
            Dim oParam As SqlParameter
            oComd = New SqlCommand("TORVEREX_FE_DocCabeza_Grabar", Conn)
            oComd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so the call may run for up to 30000 seconds before
            ' timing out.
            oComd.CommandTimeout = 30000

            oParam = New SqlParameter("@idDTECabeza", SqlDbType.BigInt)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@idCabeza", SqlDbType.BigInt)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)


            oParam = New SqlParameter("@TipoDTE", SqlDbType.Int)
            oParam.Value = 33 'factura
            oComd.Parameters.Add(oParam)

            ' Only the short date in the current culture is sent, without the time.
            oParam = New SqlParameter("@FchEmis", SqlDbType.VarChar, 10)
            oParam.Value = DTPFechaDoc.Value.ToShortDateString
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IndNoRebaja", SqlDbType.Int)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@TipoDespacho", SqlDbType.Int)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IndTraslado", SqlDbType.Int)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IndServicio", SqlDbType.Int)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@MntBruto", SqlDbType.Int)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@Fmapago", SqlDbType.Int)
            oParam.Value = 2 'plazo
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@MedioPago", SqlDbType.VarChar, 2)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@TermPagoGlosa", SqlDbType.VarChar, 100)
            oParam.Value = TxtFormaPago.Text
            oComd.Parameters.Add(oParam)


            oParam = New SqlParameter("@FchVenc", SqlDbType.VarChar, 10)
            ' The due date is sent equal to the emission date, the same short date string.
            oParam.Value = DTPFechaDoc.Value.ToShortDateString
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@sucursal", SqlDbType.VarChar, 20)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CdgSIISucur", SqlDbType.BigInt, 6)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@DirOrigen", SqlDbType.VarChar, 60)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CmnaOrigen", SqlDbType.VarChar, 20)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CiudadOrigen", SqlDbType.VarChar, 20)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CdgVendedor", SqlDbType.VarChar, 60)
            oParam.Value = VELTEVIK_UsuarioNombre
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@RUTRecep", SqlDbType.VarChar, 10)
            oParam.Value = xdatosPer(0)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CdgIntRecep", SqlDbType.BigInt)
            oParam.Value = CInt(oRegistro("idPer").ToString)
            oComd.Parameters.Add(oParam)

            ' Each VarChar size caps what is sent, because SqlParameter transmits at most Size
            ' characters of an input string. A business name longer than 100 characters therefore
            ' reaches the procedure cut to 100.
            oParam = New SqlParameter("@RznSocRecep", SqlDbType.VarChar, 100)
            oParam.Value = xdatosPer(1)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@GiroRecep", SqlDbType.VarChar, 40)
            oParam.Value = xdatosPer(2)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@Contacto", SqlDbType.VarChar, 40)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CorreoRecep", SqlDbType.VarChar, 80)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@DirRecep", SqlDbType.VarChar, 70)
            oParam.Value = xdatosPer(4)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CmnaRecep", SqlDbType.VarChar, 20)
            oParam.Value = xdatosPer(5)
            oComd.Parameters.Add(oParam)

            ' The city field is filled from the branch's Provincia column, the last of the three
            ' address parts.
            oParam = New SqlParameter("@CiudadRecep", SqlDbType.VarChar, 20)
            oParam.Value = xdatosPer(6)
            oComd.Parameters.Add(oParam)


            oParam = New SqlParameter("@RUTSolicita", SqlDbType.VarChar, 10)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@Patente", SqlDbType.VarChar, 8)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@RUTTrans", SqlDbType.VarChar, 10)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@RUTChofer", SqlDbType.VarChar, 10)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@NombreChofer", SqlDbType.VarChar, 30)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)


            oParam = New SqlParameter("@DirDest", SqlDbType.VarChar, 70)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CmnaDest", SqlDbType.VarChar, 20)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CiudadDest", SqlDbType.VarChar, 20)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            ' The group total is in the guide currency and is converted here. With valorMonto 1000
            ' and a rate of 912.34568, neto is 912345.68, IVA at 0.19 is 173345.6792 and the total
            ' is 1085691.3592. Sent as BigInt they become whole numbers: 912346, 173346 and
            ' 1085691, each rounded from its own unrounded product. @suma keeps the unrounded neto
            ' as Money.
            oParam = New SqlParameter("@MntNeto", SqlDbType.BigInt)
            oParam.Value = CDbl(oRegistro("valorMonto").ToString) * CDbl(TxtCambio.Text)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@MntExe", SqlDbType.BigInt)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@TasaIVA", SqlDbType.Decimal)
            oParam.Value = CDbl(Lee_Opciones("IVA"))
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IVA", SqlDbType.BigInt)
            oParam.Value = CDbl(oRegistro("valorMonto").ToString) * CDbl(TxtCambio.Text) * vivanum
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IVAProp", SqlDbType.BigInt)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IVATerc", SqlDbType.BigInt)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IVANoRet", SqlDbType.BigInt)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CredEC", SqlDbType.BigInt)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@MntTotal", SqlDbType.BigInt)
            oParam.Value = CDbl(oRegistro("valorMonto").ToString) * CDbl(TxtCambio.Text) + CDbl(oRegistro("valorMonto").ToString) * CDbl(TxtCambio.Text) * vivanum
            oComd.Parameters.Add(oParam)

            ' @TpoMoneda2 and @TpoCambio store the currency and rate that were applied to the
            ' amounts above.
            oParam = New SqlParameter("@TpoMoneda2", SqlDbType.VarChar, 15)
            oParam.Value = TxtMoneda.Text
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@TpoCambio", SqlDbType.Money)
            oParam.Value = CDbl(TxtCambio.Text)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@EstadoDoc", SqlDbType.VarChar, 20)
            oParam.Value = aEstadoDoc(1)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            ' The approval state is whatever the group row holds in estadoAprobado, which depends
            ' on the Rows.Add branch that built that row.
            oParam.Value = oRegistro("estadoAprobado").ToString
            oComd.Parameters.Add(oParam)


            oParam = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            oParam.Value = VELTEVIK_Cliente
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            oParam.Value = VELTEVIK_Empresa
            oComd.Parameters.Add(oParam)

            ' The obra sent is the session's VELTEVIK_Obra, not the obra text split out of the
            ' guide into obraCab.
            oParam = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            oParam.Value = VELTEVIK_Obra
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@suma", SqlDbType.Money)
            oParam.Value = CDbl(oRegistro("valorMonto").ToString) * CDbl(TxtCambio.Text)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@especifico", SqlDbType.Money)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@ivaret", SqlDbType.Money)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)


            ' Joins obraCab and docRef with two spaces. "Obra Norte " and "[GD 120]" give "Obra
            ' Norte   [GD 120]", and anything beyond 100 characters is cut.
            oParam = New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            oParam.Value = oRegistro("obraCab").ToString + "  " + oRegistro("docRef").ToString
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@ClaseDoc", SqlDbType.VarChar, 20)
            oParam.Value = "Segun Guia"
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@TipoNV", SqlDbType.VarChar, 30)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@NroNotaVenta", SqlDbType.BigInt)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            ' oParam still points at this output parameter when the call returns, so its value
            ' becomes the result. Converting it to Integer raises for DBNull or for a value beyond
            ' Integer's range. The Catch then shows the error and 0 is returned, even though the
            ' procedure has already run.
            oParam = New SqlParameter("@IdDTECabezaAct", SqlDbType.BigInt)
            oParam.Direction = ParameterDirection.Output
            oComd.Parameters.Add(oParam)

            oComd.ExecuteReader()
            Cierra_Coneccion()
            GrabarCabeza = oParam.Value
        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Function

    ''' <summary>
    ''' Writes one invoice line under header idcab for a detail row built in
    ''' ButtonSeleccionar_Click. Failures are shown and swallowed, so the caller carries on with the
    ''' next line and its header count is unaffected.
    ''' </summary>
    Private Sub GrabarDetalle(ByVal oRegistro As DataRow, ByVal idcab As Integer)
        Try
            Abre_Coneccion(False)

            Dim oComd As SqlCommand
            Dim oParam As SqlParameter

            oComd = New SqlCommand("TORVEREX_FEventadocdetalle_Grabar", Conn)
            oComd.CommandType = CommandType.StoredProcedure

            oParam = New SqlParameter("@IdDTEDetalle", SqlDbType.BigInt)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            oParam.Value = idcab
            oComd.Parameters.Add(oParam)

            ' @idguia receives the detail row's idCabeza, which is the guide id taken from grid
            ' cell 0 and links the line back to its guide.
            oParam = New SqlParameter("@idguia", SqlDbType.BigInt)
            oParam.Value = oRegistro("idCabeza").ToString
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@vlrcodigo", SqlDbType.VarChar, 20)
            oParam.Value = oRegistro("codigopro").ToString
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@indexe", SqlDbType.Int)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@nombre", SqlDbType.VarChar, 80)
            oParam.Value = oRegistro("nombrepro").ToString
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@notas", SqlDbType.VarChar, 1000)
            oParam.Value = ""
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@qtyref", SqlDbType.Money)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@unmdref", SqlDbType.VarChar, 4)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@prcref", SqlDbType.Money)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            ' The quantity is sent as it is; only the price and amounts are converted with the
            ' rate.
            oParam = New SqlParameter("@qtyitem", SqlDbType.Money)
            oParam.Value = CDbl(oRegistro("cantidad").ToString)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@unmditem", SqlDbType.VarChar, 4)
            ' For the one client code tested here, the unit is always "UN" and, below, cresultado
            ' is always VELTEVIK_Obra, whatever the guide line holds.
            If VELTEVIK_Cliente = "SLAURA" Then
                oParam.Value = "UN"
            Else

                oParam.Value = oRegistro("Unidad").ToString

            End If
            oComd.Parameters.Add(oParam)


            ' With precio 10, sutotal 50 and a rate of 912.34568, @Precio is 9123.4568 and
            ' @montoitem and @subtot are 45617.284, while @preciomoneda keeps the unconverted 50.
            ' Money holds four decimals, so these values pass without rounding.
            oParam = New SqlParameter("@Precio", SqlDbType.Money)
            oParam.Value = CDbl(oRegistro("precio").ToString) * CDbl(TxtCambio.Text)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@preciomoneda", SqlDbType.Money)
            oParam.Value = CDbl(oRegistro("sutotal").ToString)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@fctconv", SqlDbType.Money)
            oParam.Value = CDbl(TxtCambio.Text)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@descuentopct", SqlDbType.Money)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@descuentomonto", SqlDbType.Money)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@impuestotipo", SqlDbType.Int)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@montoitem", SqlDbType.Money)
            oParam.Value = CDbl(oRegistro("sutotal").ToString) * CDbl(TxtCambio.Text)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@cresultado", SqlDbType.VarChar, 20)

            If VELTEVIK_Cliente = "SLAURA" Then
                oParam.Value = VELTEVIK_Obra
            Else
                oParam.Value = oRegistro("cresultado").ToString
            End If
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@impuestoporc", SqlDbType.Money)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@impuestovalor", SqlDbType.Money)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@subtot", SqlDbType.Money)
            oParam.Value = CDbl(oRegistro("sutotal").ToString) * CDbl(TxtCambio.Text)
            oComd.Parameters.Add(oParam)

            ' flete is 0 for sales-guide lines and the importer detail's flete column otherwise.
            ' It is sent unconverted.
            oParam = New SqlParameter("@FleteTotal", SqlDbType.Money)
            oParam.Value = CDbl(oRegistro("flete").ToString)
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IdDTEDetalleAct", SqlDbType.BigInt)
            oParam.Direction = ParameterDirection.Output
            oComd.Parameters.Add(oParam)

            oComd.ExecuteReader()
            Cierra_Coneccion()


        Catch exc As Exception

            MsgBox(exc.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Validates the form, then works in two passes. The first pass reads each ticked grid row into
    ''' wdt, one row per grouping key with summed totals, and into ddt1, one row per detail line
    ''' tagged with the same key. The second pass writes each group through GrabarCabeza,
    ''' GuardaReferecnias and GrabarDetalle, and the grid is then reloaded. Nothing is written until
    ''' every ticked row has been read, so an error in the first pass aborts the run before any
    ''' save.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSeleccionar.Click


        Dim iBand As UltraGridBand
        Dim iRow As UltraGridRow

        Dim xllave As String
        Dim wdt As DataTable
        Dim ddt1 As DataTable

        Dim wsuma As Double
        Dim cantdocsfact As Integer
        Dim wtxt1 As String = ""
        Dim wtxt2 As String = ""
        Dim wtxt3 As String = ""

        Try
            ' Invoicing is blocked while ComboEstadoOC shows the second state; Inicia_campos
            ' selects the first on load.
            If ComboEstadoOC.Text = aEstadoLinea(1) Then
                MsgBox("Documentos Facturados, imposible volver a facturar")
                Exit Sub
            End If
            ' A closed period blocks saving before the rate warning. A missing period (empty
            ' state) is checked after it, so the warning can appear and the run still stop.
            If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
                MsgBox("Periodo Cerrado. No se puede Grabar")
                Exit Sub
            End If

            ' This is only a warning: a foreign currency with a rate of exactly 1 shows it and the
            ' run continues. AndAlso skips CDbl when IsNumeric fails, so an empty rate does not
            ' raise here.
            If TxtMoneda.Text <> VELTEVIK_Moneda And (IsNumeric(TxtCambio.Text) AndAlso CDbl(TxtCambio.Text) = 1) Then
                MsgBox("Atención, Tasa de Cambio es igual 1 debe chequear")
            End If

            If VELTEVIK_EstadoPeriodo = "" Then
                MsgBox("Periodo No existe. No se puede Grabar")
                Exit Sub
            End If

            ' A date outside VELTEVIK_Fecha's month and year needs confirmation; a date within it
            ' passes silently.
            If (Month(DTPFechaDoc.Value) <> Month(VELTEVIK_Fecha)) _
                Or (Year(DTPFechaDoc.Value) <> Year(VELTEVIK_Fecha)) Then

                If MsgBox("Documento No corresponde al periodo actual, Desea continuar", MsgBoxStyle.YesNo) = MsgBoxResult.No Then

                    Exit Sub
                End If

            End If

            ' Currency and payment form are checked after the date prompt, so the user may confirm
            ' an off-period date and still be stopped here.
            If TxtMoneda.Text = "" Then
                MsgBox("Seleccione moneda de pago")
                Exit Sub
            End If
            ' The invoice written is always a factura, TipoDTE 33 (GrabarCabeza), one of the two types that need a payment form.
            If TxtFormaPago.Text = "" Then
                MsgBox("Debe Seleccionar Forma de Pago.")
                Exit Sub
            End If


            ' Band 0 holds the guide rows. Cells are read below by position, and those positions
            ' are the same indexes GrillaFact_InitializeLayout hides or shows.
            iBand = GrillaFact.DisplayLayout.Bands(0)

            ' Holds one row per grouping key. Later code reads these columns by name: GrabarCabeza
            ' uses idPer, valorMonto, estadoAprobado, obraCab and docRef, and GuardaReferecnias
            ' uses OCRef, docRef, fechaEmision and obraCab. The DataRow indexer also finds a
            ' column whose name differs only in case.
            wdt = New DataTable
            wdt.Columns.Add("llave", GetType(System.String))
            wdt.Columns.Add("idGuia", GetType(System.Int32))
            wdt.Columns.Add("idPer", GetType(System.Int32)) '2
            wdt.Columns.Add("idCabeza", GetType(System.Int32)) '3
            wdt.Columns.Add("fechaEmision", GetType(System.String))
            wdt.Columns.Add("fechaVence", GetType(System.String))
            wdt.Columns.Add("valorMonto", GetType(System.Double))
            wdt.Columns.Add("descripcion", GetType(System.String))
            wdt.Columns.Add("estadoAprobado", GetType(System.String))
            wdt.Columns.Add("nombre", GetType(System.String))
            wdt.Columns.Add("obraCab", GetType(System.String))
            wdt.Columns.Add("docRef", GetType(System.String))
            wdt.Columns.Add("RutClte", GetType(System.String))
            wdt.Columns.Add("tiporef", GetType(System.String))
            wdt.Columns.Add("nroref", GetType(System.String))
            wdt.Columns.Add("ocref", GetType(System.String))

            ' Holds one row per detail line; llave ties each line to its group in wdt.
            ' GrabarDetalle reads idCabeza, codigopro, nombrepro, cantidad, precio, sutotal,
            ' cresultado, Unidad and flete by name.
            ddt1 = New DataTable
            ddt1.Columns.Add("llave", GetType(System.String))
            ddt1.Columns.Add("idPer", GetType(System.Int32))
            ddt1.Columns.Add("idGuia", GetType(System.Int32))
            ddt1.Columns.Add("idCabeza", GetType(System.Int32))
            ddt1.Columns.Add("Nro", GetType(System.String))
            ddt1.Columns.Add("codigopro", GetType(System.String))
            ddt1.Columns.Add("nombrepro", GetType(System.String))
            ddt1.Columns.Add("cantidad", GetType(System.Double))
            ddt1.Columns.Add("precio", GetType(System.Double))
            ddt1.Columns.Add("sutotal", GetType(System.Double))
            ddt1.Columns.Add("nota", GetType(System.String))
            ddt1.Columns.Add("cresultado", GetType(System.String))
            ddt1.Columns.Add("Unidad", GetType(System.String))
            ddt1.Columns.Add("flete", GetType(System.Double))


            xllave = ""
            wsuma = 0
            cantdocsfact = 0
            wtxt1 = ""
            wtxt2 = ""
            wtxt3 = ""

            For Each iRow In iBand.GetRowEnumerator(GridRowType.DataRow)
                Dim wllave As String = ""
                Try
                    If iRow.Cells("Sel").Value = True Then

                        ' The grouping key decides how guides merge into invoices. Sales guides
                        ' group by the text of cell 3; other types group by Rut followed by
                        ' nroref, so Rut "76" and nroref "45" give the key "7645".
                        If ComboTipoDoc.SelectedItem = "GDp.Venta" Then
                            wllave = iRow.Cells(3).Value
                        Else
                            wllave = iRow.Cells("Rut").Value.ToString & iRow.Cells("nroref").Value.ToString

                        End If

                        ' DefaultView.Find searches on the sort column, so the view must be sorted
                        ' by llave before Find. Find returns -1 when no group has this key yet.
                        wdt.DefaultView.Sort = "llave"

                        wtxt1 = ""
                        wtxt2 = ""
                        wtxt3 = ""

                        If wdt.DefaultView.Find(wllave) = -1 Then


                            If ComboTipoDoc.SelectedItem = "GDp.Venta" Then
                                wtxt1 = iRow.Cells(3).Value & ""
                            Else
                                wtxt1 = iRow.Cells(3).Value & ""
                            End If

                            ' Splits cell 3 at the first "[": the bracketed tail goes to wtxt2 and
                            ' the rest to wtxt3. For "Obra Norte [GD 120]", wtxt2 is "[GD 120]"
                            ' and wtxt3 is "Obra Norte " with its trailing space. Text without "["
                            ' leaves wtxt2 empty and copies all of it to wtxt3.
                            If wtxt1.IndexOf("[") > -1 Then
                                wtxt2 = wtxt1.Substring(wtxt1.IndexOf("["))
                                wtxt3 = wtxt1.Replace(wtxt2, String.Empty)
                            Else
                                wtxt3 = wtxt1
                            End If

                            If ComboTipoDoc.SelectedItem = "GDp.Venta" Then
                                If VELTEVIK_Cliente = "MIROTOR" Or VELTEVIK_Cliente = "PRISARIX" Then
                                    ' Rows.Add fills columns by position. This branch passes
                                    ' fifteen values to sixteen columns and has no cell 12, so
                                    ' from estadoAprobado on each value lands one column earlier
                                    ' than in the next branch. Cell 8 goes to estadoAprobado,
                                    ' wtxt3 to nombre, wtxt2 to obraCab, cell 7 to docRef, and
                                    ' cells 22 to 24 to RutClte, tiporef and nroref, while ocref
                                    ' stays DBNull.
                                    wdt.Rows.Add(wllave,
                                                  CType(iRow.Cells(4).Value, Integer),   'ocref
                                                  CType(iRow.Cells(16).Value, Integer),    'idCabeza 
                                                  iRow.Cells(0).Value, 'idcabeza para refencia 
                                                  iRow.Cells(10).Value, 'fechaemision()
                                                  iRow.Cells(11).Value, 'fechapago
                                                  CType(iRow.Cells(9).Value, Double), 'total
                                                  "Guia Nro :" & iRow.Cells(4).Value, 'descripcion del documento 
                                                  iRow.Cells(8).Value, 'estadoAprobado 
                                                  wtxt3,
                                                  wtxt2,
                                                  iRow.Cells(7).Value,
                                                  iRow.Cells(22).Value, 'tipodocref
                                                  iRow.Cells(23).Value, 'nroref
                                                  iRow.Cells(24).Value)

                                Else

                                    ' By position, cell 4 fills idGuia, cell 16 idPer, cell 0
                                    ' idCabeza, cells 10 and 11 the two dates and cell 9
                                    ' valorMonto. Then estadoAprobado takes cell 12, nombre cell
                                    ' 8, obraCab wtxt3, docRef wtxt2 and RutClte cell 7, and
                                    ' tiporef, nroref and ocref take cells 22 to 24.
                                    wdt.Rows.Add(wllave,
                                                CType(iRow.Cells(4).Value, Integer),   'ocref
                                                CType(iRow.Cells(16).Value, Integer),    'idCabeza 
                                                iRow.Cells(0).Value, 'idcabeza para refencia 
                                                iRow.Cells(10).Value, 'fechaemision()
                                                iRow.Cells(11).Value, 'fechapago
                                                CType(iRow.Cells(9).Value, Double), 'total
                                                "Guia Nro :" & iRow.Cells(4).Value, 'descripcion del documento 
                                                iRow.Cells(12).Value, 'estadoAprobado 
                                                iRow.Cells(8).Value,
                                                wtxt3,
                                                wtxt2,
                                                iRow.Cells(7).Value,
                                                iRow.Cells(22).Value, 'tipodocref
                                                iRow.Cells(23).Value, 'nroref 
                                                iRow.Cells(24).Value)

                                End If

                            Else
                                ' Importer rows pass sixteen values with the same leading order.
                                ' After that, estadoAprobado takes cell 8, nombre wtxt3, obraCab
                                ' wtxt2, docRef cell 7, RutClte cell 22 and tiporef cell 23, and
                                ' nroref and ocref both take cell 24.
                                wdt.Rows.Add(wllave,
                                            CType(iRow.Cells(4).Value, Integer),   'ocref
                                            CType(iRow.Cells(16).Value, Integer),    'idCabeza 
                                            iRow.Cells(0).Value, 'idcabeza para refencia 
                                            iRow.Cells(10).Value, 'fechaemision()
                                            iRow.Cells(11).Value, 'fechapago
                                            CType(iRow.Cells(9).Value, Double), 'total
                                            "Guia Nro :" & iRow.Cells(4).Value, 'descripcion del documento 
                                            iRow.Cells(8).Value, 'estadoAprobado 
                                            wtxt3,
                                            wtxt2,
                                            iRow.Cells(7).Value,
                                            iRow.Cells(22).Value, 'tipodocref
                                            iRow.Cells(23).Value, 'nroref 
                                            iRow.Cells(24).Value,
                                            iRow.Cells(24).Value)
                            End If


                        Else 'existe el registro
                            ' A second guide with the same key adds its cell 9 to the group total.
                            ' Only one row exists per key, so the SUM is that row's current total:
                            ' 100 already stored and a new guide of 250 leave 350. Doubling single
                            ' quotes keeps a key that contains a quote valid inside the filter
                            ' expression.
                            Dim vfilarep As Object = wdt.Compute("SUM(valorMonto)", "llave='" & wllave.Replace("'", "''") & "'")
                            wdt.DefaultView(wdt.DefaultView.Find(wllave)).Row.Item("valorMonto") = CDbl(iRow.Cells(9).Value) + CType(vfilarep, Double)

                        End If

                        ' Every ticked guide contributes its own detail lines, fetched by the
                        ' guide id in cell 0, even when its header merged into an earlier group.
                        Dim oDt2 As DataTable = New DataTable
                        If ComboTipoDoc.SelectedItem = "GDp.Venta" Then
                            oDt2 = ObtieneDatosDetalle(iRow.Cells(0).Value)

                            For Each orow As DataRow In oDt2.Rows

                                ' The values are typed here with CType, so a DBNull in Notas,
                                ' Nombre or any other column read raises InvalidCastException,
                                ' which the Catch below turns into an aborted run. nombrepro joins
                                ' the guide number (cell 4), cell 10 and the item name with "  |
                                ' " between them. Sales-guide lines get a flete of 0.
                                ddt1.Rows.Add(wllave, 'ord 
                                              CType(iRow.Cells(16).Value, Integer),   'idper en 0 
                                              CType(iRow.Cells(4).Value, Integer),   'oc en el idguia 
                                              CType(iRow.Cells(0).Value, Integer), 'id cab de compuesta 
                                              0,
                                              CType(orow.Item("idRec"), String),
                                              CStr(iRow.Cells(4).Value) & "  |  " & iRow.Cells(10).Value & "  |  " & CType(orow.Item("Nombre"), String),
                                              CType(orow.Item("Cantidad"), Double),
                                              CType(orow.Item("Precio"), Double),
                                              CType(orow.Item("SubTot"), Double),
                                              CType(orow.Item("Notas"), String),
                                              CType(orow.Item("CResultado"), String),
                                              CType(orow.Item("Unidad"), String),
                                              0 'flete                      
                                                )
                            Next
                        Else

                            ' Importer guides read their lines from the importer detail procedure,
                            ' which must also return a flete column.
                            oDt2 = obtieneDatosDetalleImportador(iRow.Cells(0).Value)

                            For Each orow As DataRow In oDt2.Rows

                                ddt1.Rows.Add(wllave, 'ord 
                                              CType(iRow.Cells(16).Value, Integer),   'idper en 0 
                                              CType(iRow.Cells(4).Value, Integer),   'oc en el idguia 
                                              CType(iRow.Cells(0).Value, Integer), 'id cab de compuesta 
                                              0,
                                              CType(orow.Item("idRec"), String),
                                              CStr(iRow.Cells(4).Value) & "  |  " & iRow.Cells(10).Value & "  |  " & CType(orow.Item("Nombre"), String),
                                              CType(orow.Item("Cantidad"), Double),
                                              CType(orow.Item("Precio"), Double),
                                              CType(orow.Item("SubTot"), Double),
                                              CType(orow.Item("Notas"), String),
                                              CType(orow.Item("CResultado"), String),
                                              CType(orow.Item("Unidad"), String),
                                              CType(orow.Item("flete"), Double) 'flete   
                                                )
                            Next
                        End If

                    End If
                Catch ex2 As Exception

                    ' Any error while reading a ticked row shows its message and leaves the
                    ' handler at once, before the second pass. Nothing has been saved at that
                    ' point, and the grid is not reloaded.
                    MessageBox.Show("Error  Generando datos " + ex2.Message)
                    Exit Sub

                End Try

            Next iRow


            Try
                For Each rowm As DataRow In wdt.Rows

                    Dim idfact As Integer = 0
                    Dim esFactura As Boolean = True
                    ' Selects this group's lines from ddt1 by key, with single quotes doubled for
                    ' the filter. A group whose guides had no detail lines gets an empty array, so
                    ' only its header and reference are written.
                    Dim rowsdet() As DataRow = ddt1.Select("llave = '" & rowm("llave").ToString.Replace("'", "''") & "'")

                    ' For the two client codes tested here, a group over 15 lines writes the header
                    ' plus the first 15 lines, with no reference record. Any other group is written
                    ' whole below.
                    If rowsdet.Length > 15 And (VELTEVIK_Cliente = "MIROTOR" Or VELTEVIK_Cliente = "PRISARIX") Then
                        Dim i As Integer = 1
                        idfact = GrabarCabeza(rowm)
                        ' cantdocsfact counts headers written, one per group, not guides or lines.
                        If idfact <> 0 Then cantdocsfact = cantdocsfact + 1
                        For Each rowd As DataRow In rowsdet
                            ' i counts every line of the group, so only the first 15 are written
                            ' and the rest are skipped. An idfact of 0 skips them all.
                            If i <= 15 And idfact <> 0 Then
                                Me.GrabarDetalle(rowd, idfact)
                            End If
                            i = i + 1
                        Next
                    Else
                        ' The header goes first because its output id links the reference and the
                        ' lines. If GrabarCabeza fails, it shows the error and returns 0, and the
                        ' calls below are skipped.
                        idfact = GrabarCabeza(rowm)
                        If idfact <> 0 Then
                            cantdocsfact = cantdocsfact + 1
                            Me.GuardaReferecnias(rowm, idfact)
                            For Each rowd As DataRow In rowsdet
                                Me.GrabarDetalle(rowd, idfact)
                            Next
                        End If
                    End If

                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


            ' The count reports the invoices created; groups whose header failed are left out of
            ' it.
            If cantdocsfact > 0 Then
                MessageBox.Show("Se han facturado " & cantdocsfact.ToString & " Documentos con exito")
            Else
                MessageBox.Show("No se realizo la facturacion")
            End If

        Catch ex3 As ExecutionEngineException
            MessageBox.Show(ex3.ToString)
        End Try


        ' Reloads the grid with the search for the selected type. Unlike ButtonBuscar_Click, every
        ' type other than the sales-guide one goes to the importer search.
        If ComboTipoDoc.SelectedItem = "GDp.Venta" Then
            Buscar()
        Else
            BuscarImportador()
            btnImportar.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Writes the single reference record for a saved header from the group row's data. Errors are
    ''' shown and swallowed, and the caller goes on to write the lines.
    ''' </summary>
    Private Sub GuardaReferecnias(ByVal oRegistro As DataRow, ByVal idcab As Integer)

        Try
            Abre_Coneccion(False)
            Dim oComd As SqlCommand
            Dim oParam As SqlParameter

            oComd = New SqlCommand("[TORVEREX_FEventadocref_grabar]", Conn)
            oComd.CommandType = CommandType.StoredProcedure

            oParam = New SqlParameter("@IdDTERef", SqlDbType.BigInt)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            oParam.Value = idcab
            oComd.Parameters.Add(oParam)


            oParam = New SqlParameter("@tpodocref", SqlDbType.VarChar, 3)
            oParam.Value = "801"
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@indglobal", SqlDbType.Int)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@folioref", SqlDbType.VarChar, 18)

            ' For the client codes tested here the folio is the group's OCRef, and a DBNull OCRef
            ' becomes an empty folio. Otherwise it is docRef with its brackets removed, so "[GD
            ' 120]" becomes "GD 120". Either way, anything beyond 18 characters is cut.
            If VELTEVIK_Cliente = "MIROTOR" Or VELTEVIK_Cliente = "PBA1" Then
                oParam.Value = oRegistro("OCRef").ToString
            Else
                oParam.Value = oRegistro("docRef").ToString.Replace("[", "").Replace("]", "")
            End If
            oComd.Parameters.Add(oParam)

            ' The emission date is passed as the grid's text, without reformatting.
            oParam = New SqlParameter("@fchref", SqlDbType.VarChar, 10)
            oParam.Value = oRegistro("fechaEmision").ToString
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@codref", SqlDbType.Int)
            oParam.Value = DBNull.Value
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@razonref", SqlDbType.VarChar, 90)
            oParam.Value = oRegistro("obraCab").ToString
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@CLIENTE", SqlDbType.VarChar, 20)
            oParam.Value = VELTEVIK_Cliente
            oComd.Parameters.Add(oParam)


            oParam = New SqlParameter("@EMPRESA", SqlDbType.VarChar, 20)
            oParam.Value = VELTEVIK_Empresa
            oComd.Parameters.Add(oParam)


            oParam = New SqlParameter("@TIPODOC", SqlDbType.Int)
            oParam.Value = 0
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IdDTERefAct", SqlDbType.BigInt)
            oParam.Direction = ParameterDirection.Output
            oComd.Parameters.Add(oParam)

            oParam = New SqlParameter("@IdDTECabeza2", SqlDbType.BigInt)
            oParam.Direction = ParameterDirection.Output
            oComd.Parameters.Add(oParam)

            oComd.ExecuteReader()
            Cierra_Coneccion()

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the receiver's data as one pipe-separated string. RUT, business name, activity and
    ''' payment form come from the persona search, and address, commune and province from the main
    ''' branch, each followed by "|". "R|N|G|F|D|C|P|" splits into eight parts, the last empty. A
    ''' missing branch adds three empty fields and keeps the positions GrabarCabeza reads; a missing
    ''' persona adds nothing, which moves the address fields to the front.
    ''' </summary>
    Private Function ObtieneDatosIdPer(ByVal sIdper As String) As String

        Abre_Coneccion(False)
        Dim oCommand As New SqlCommand()
        Dim oReader As SqlDataReader
        Dim xsql As String

        ' The ten empty strings fill the positional slots ahead of @idper.
        xsql = "exec TORVEREX_mpersonas_Buscar @cliente,@empresa,'','','','','','','','','','',@idper"
        oCommand.CommandText = String.Format(xsql)
        oCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        oCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        oCommand.Parameters.AddWithValue("@idper", If(sIdper, ""))
        oCommand.Connection = Conn
        oReader = oCommand.ExecuteReader()

        Dim xdatos As String = ""

        If oReader.Read Then
            xdatos = IIf(DBNull.Value.Equals(oReader("Rut")), "", oReader("Rut")) & "|"
            xdatos += IIf(DBNull.Value.Equals(oReader("RazonSocial")), "", oReader("RazonSocial")) & "|"
            xdatos += IIf(DBNull.Value.Equals(oReader("Giro")), "", oReader("Giro")) & "|"
            xdatos += IIf(DBNull.Value.Equals(oReader("formaPago")), "", oReader("formaPago")) & "|"
        End If

        oReader.Close()
        Cierra_Coneccion()

        Abre_Coneccion(False)
        oCommand = New SqlCommand()

        xsql = "exec TORVEREX_mpersucursalesprincipal_Buscar @cliente,@empresa,@idper"

        oCommand.CommandText = String.Format(xsql)
        oCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        oCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        oCommand.Parameters.AddWithValue("@idper", If(sIdper, ""))
        oCommand.Connection = Conn
        oReader = oCommand.ExecuteReader()

        If oReader.Read Then
            xdatos += IIf(DBNull.Value.Equals(oReader("Direccion")), "", oReader("Direccion")) & "|"
            xdatos += IIf(DBNull.Value.Equals(oReader("Comuna")), "", oReader("Comuna")) & "|"
            xdatos += IIf(DBNull.Value.Equals(oReader("Provincia")), "", oReader("Provincia")) & "|"
        Else

            xdatos += "|"
            xdatos += "|"
            xdatos += "|"
        End If
        oReader.Close()
        Cierra_Coneccion()

        Return xdatos

    End Function

    ''' <summary>
    ''' Uses the same global exchange as the currency help, with list key 13. The chosen text
    ''' replaces TxtFormaPago. A cancelled dialog empties it, and ButtonSeleccionar_Click then
    ''' refuses to invoice until a payment form is chosen.
    ''' </summary>
    Private Sub ButtonAyudaFormaPago_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim Cargar As New FormBGlosas
        Dim x As String

        x = TxtFormaPago.Text
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        Cargar.ShowDialog()
        TxtFormaPago.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Runs when the grid's layout is initialised, including after a new DataSource is set. It adds
    ''' the unbound Boolean Sel column once, at the first visible position, and keeps it editable.
    ''' Sel is the checkbox that ButtonSeleccionar_Click and the header double-click read.
    ''' </summary>
    Private Sub GrillaFact_InitializeLayout(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GrillaFact.InitializeLayout
        e.Layout.Bands(0).Summaries.Clear()
        If Not e.Layout.Bands(0).Columns.Exists("Sel") Then
            Dim xcol As UltraGridColumn
            xcol = e.Layout.Bands(0).Columns.Add("Sel", "Sel")
            xcol.DataType = GetType(System.Boolean)
            xcol.Header.VisiblePosition = 0
            e.Layout.Bands(0).Columns("Sel").CellActivation = Activation.AllowEdit
        End If
        e.Layout.Bands(0).Columns("Sel").CellActivation = Activation.AllowEdit

        ' Visibility goes by column index in the result set. Indexes 0, 1, 2, 6, 9, 13 to 16 and
        ' 24 are hidden, and 3, 4, 5, 7, 8, 10, 11, 12, 22 and 23 are shown; 17 to 21 keep their
        ' default. Hidden cells still hold values, and ButtonSeleccionar_Click reads several of
        ' them, such as cells 0, 9 and 16.
        For Each Columna As Infragistics.Win.UltraWinGrid.UltraGridColumn In e.Layout.Bands(0).Columns


            If Columna.Index = 0 Then
                Columna.Hidden = True
            End If
            If Columna.Index = 1 Then
                Columna.Hidden = True
            End If
            If Columna.Index = 2 Then
                Columna.Hidden = True
            End If
            If Columna.Index = 3 Then
                Columna.Hidden = False
            End If
            If Columna.Index = 4 Then
                Columna.Hidden = False
            End If
            If Columna.Index = 5 Then
                Columna.Hidden = False
            End If
            If Columna.Index = 6 Then
                Columna.Hidden = True
            End If
            If Columna.Index = 7 Then
                Columna.Hidden = False
            End If
            If Columna.Index = 8 Then
                Columna.Hidden = False
            End If
            If Columna.Index = 9 Then
                Columna.Hidden = True
            End If
            If Columna.Index = 10 Then
                Columna.Hidden = False
            End If
            If Columna.Index = 11 Then
                Columna.Hidden = False
            End If
            If Columna.Index = 12 Then
                Columna.Hidden = False
            End If
            If Columna.Index = 13 Then
                Columna.Hidden = True
            End If
            If Columna.Index = 14 Then
                Columna.Hidden = True
            End If
            If Columna.Index = 15 Then
                Columna.Hidden = True
            End If
            If Columna.Index = 16 Then
                Columna.Hidden = True
            End If


            If Columna.Index = 22 Then
                Columna.Hidden = False
                Columna.Width = 80
            End If

            If Columna.Index = 23 Then
                Columna.Hidden = False
                Columna.Width = 60
            End If

            If Columna.Index = 24 Then
                Columna.Hidden = True
                Columna.Width = 60
            End If

            Columna.AutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
            Columna.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

        Next Columna
    End Sub

    ''' <summary>
    ''' Returns the detail lines of one sales guide. ButtonSeleccionar_Click reads idRec, Nombre,
    ''' Cantidad, Precio, SubTot, Notas, CResultado and Unidad from the result, so the procedure
    ''' must return those columns. There is no Try, so errors reach the caller's Catch, which aborts
    ''' the run.
    ''' </summary>
    Public Function ObtieneDatosDetalle(ByVal numCabeza As String) As DataTable
        Abre_Coneccion(False)
        Dim oData As SqlDataAdapter
        oData = New SqlDataAdapter("exec TORVEREX_Ventadocdetalle_buscar @cliente,@empresa,@cabeza", Conn)
        oData.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        oData.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        oData.SelectCommand.Parameters.AddWithValue("@cabeza", If(numCabeza, ""))

        Dim oSource As New BindingSource()
        Dim oTable As DataTable = New DataTable

        oData.Fill(oTable)
        Cierra_Coneccion()
        Return oTable
    End Function

    ''' <summary>
    ''' Works like ObtieneDatosDetalle for importer guides; its result must also carry a flete
    ''' column, which is read for each line.
    ''' </summary>
    Public Function obtieneDatosDetalleImportador(ByVal numCabeza As String) As DataTable
        Abre_Coneccion(False)
        Dim oData As SqlDataAdapter
        oData = New SqlDataAdapter("exec TORVEREX_VentadocdetalleFA_buscar @cliente,@empresa,@cabeza", Conn)
        oData.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        oData.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        oData.SelectCommand.Parameters.AddWithValue("@cabeza", If(numCabeza, ""))

        Dim oSource As New BindingSource()
        Dim oTable As DataTable = New DataTable

        oData.Fill(oTable)
        Cierra_Coneccion()
        Return oTable
    End Function

    ''' <summary>
    ''' Sends one saved invoice to accounting. It skips the guide type, resolves the type name and
    ''' runs the period, account and number checks. It then moves the document into the book with
    ''' Trasladar_Documento and, when that returns an id, centralizes it. The local xtipodoc shadows
    ''' the form's field of the same name. "Proceso Terminado." shows whenever the checks pass, even
    ''' if the transfer returned 0.
    ''' </summary>
    Private Sub EXPORTA_CONTABILIDAD(ByVal oRegistro As DataRow, ByVal wicabeza As Long)

        Dim wnrodoc As Long
        Dim nrocorrdoc As Long

        Dim wLocalizacion As String

        Dim xtipodoc As New TipoDoc
        Dim otabletipodoc As New DataTable
        Dim xnomtipodoc As String

        If Val(ComboTipoDoc.SelectedValue) = 52 Then ' guia
            Exit Sub 'no exporta
        End If
        ' Rows(0) needs a book-LV type with the selected code for this country. With no match it
        ' raises IndexOutOfRangeException, which this method does not catch.
        otabletipodoc = xtipodoc.TipoDocDataTable("select tipoDoc from Admin_TipoDoc where libro = 'LV' and CodigoDoc = '" & ComboTipoDoc.SelectedValue & "' and pais = '" & VELTEVIK_Pais & "'")
        xnomtipodoc = otabletipodoc.Rows(0).Item("Tipodoc")

        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Periodo No existe. No se puede enviar a contabilidad")
            Exit Sub
        End If

        wLocalizacion = Chequea_Cuentas(wicabeza)
        If wLocalizacion <> "" Then
            MsgBox(wLocalizacion)
            Exit Sub
        End If
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede enviar a contabilidad.")
            Exit Sub
        End If

        ' Uses the group's idGuia as the document number. A nonzero result means a book entry with
        ' that RUT, type and number already exists, and the method returns without a message.
        wnrodoc = Chequea_NroDoc(oRegistro("RutClte").ToString, xnomtipodoc, oRegistro("idGuia").ToString)
        If wnrodoc <> 0 Then 'ya esta ocupado el nro de fcatura 
            Exit Sub
        End If

        ' Trasladar_Documento returns the new book header id, so this variable holds that id and
        ' passes it to Centralizar_Documento as the book header to centralize.
        nrocorrdoc = Trasladar_Documento(xnomtipodoc, wicabeza, oRegistro)
        If nrocorrdoc <> 0 Then
            Centralizar_Documento(nrocorrdoc, xnomtipodoc, oRegistro("idGuia").ToString)
        End If

        MsgBox("Proceso Terminado.")

    End Sub

    ''' <summary>
    ''' Returns "" when both checks pass, otherwise the text to show. The first procedure may return
    ''' a Respuesta message, and DBNull counts as none. Any row from the second procedure, run for
    ''' VELTEVIK_Fecha's year, appends the fixed note about yearly parameters with a leading space.
    ''' If only the second check fails, the result is that note alone.
    ''' </summary>
    Private Function Chequea_Cuentas(ByVal vidDTEcabeza As Long) As String

        Dim xtxt As String = ""

        Abre_Coneccion(False)

        Dim oCommand As New SqlCommand()
        Dim oReader As SqlDataReader

        oCommand.CommandText = String.Format("exec TORVEREX_FEVentadocdetalle_ChequeaCuentas " & vidDTEcabeza)
        oCommand.Connection = Conn
        oReader = oCommand.ExecuteReader()

        If oReader.Read Then

            xtxt = IIf(DBNull.Value.Equals(oReader("Respuesta")), "", oReader("Respuesta"))

        End If
        oReader.Close()
        oCommand = New SqlCommand()
        oCommand.CommandText = String.Format("exec TORVEREX_contparametros_ChequeaCuentas @cliente,@empresa," & Year(VELTEVIK_Fecha))
        oCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        oCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        oCommand.Connection = Conn
        oReader = oCommand.ExecuteReader()

        If oReader.Read Then

            xtxt = xtxt + " Cuentas en Contabilidad->Parametros anuales sin definir."

        End If
        oReader.Close()

        Cierra_Coneccion()

        Return xtxt

    End Function

    ''' <summary>
    ''' Returns the IdLibroCabeza of the first book entry that matches client, company, RUT, type
    ''' name and number. It returns 0 when there is no such entry or its id is DBNull.
    ''' </summary>
    Private Function Chequea_NroDoc(ByVal vrut As String, ByVal vtipodoc As String, ByVal vnrodoc As String) As Long
        Abre_Coneccion(False)
        Dim vIdLibroCabeza As Long

        Dim oCommand As New SqlCommand()
        Dim oReader As SqlDataReader

        oCommand.CommandText = String.Format("exec TORVEREX_contlibrocabeza_chequeadocumento @cliente,@empresa,@rut,@tipodoc,@nrodoc")
        oCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        oCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        oCommand.Parameters.AddWithValue("@rut", If(vrut, ""))
        oCommand.Parameters.AddWithValue("@tipodoc", If(vtipodoc, ""))
        oCommand.Parameters.AddWithValue("@nrodoc", If(vnrodoc, ""))
        oCommand.Connection = Conn
        oReader = oCommand.ExecuteReader()

        If oReader.Read Then
            vIdLibroCabeza = IIf(DBNull.Value.Equals(oReader("IdLibroCabeza")), 0, oReader("IdLibroCabeza"))
        Else
            vIdLibroCabeza = 0
        End If
        oReader.Close()

        Cierra_Coneccion()

        Return vIdLibroCabeza

    End Function

    ''' <summary>
    ''' Copies one invoice into the accounting book. It recomputes the amounts from the group row
    ''' and TxtCambio, rounds them, checks that they balance and splits IVA by the document's age.
    ''' It then writes the book header, runs the line transfer and links FE_DocCabeza to the new
    ''' header. It returns the new book header id, or 0 when the amounts do not balance or a
    ''' database step fails.
    ''' </summary>
    Private Function Trasladar_Documento(ByVal vtipodoc As String, ByVal vIdDTECabeza As Long, ByVal oRegistro As DataRow) As Long

        Dim vivanum As Double = Lee_Opciones("IVA") / 100

        Dim fechaemis, fechacredito, fechavence, fechapago As Date
        Dim xlibro, xrut, xdescripcion, xpago, xtipodoc, xmotivonorecuperar As String
        Dim xnrodoc, xidper, xIdLibroCabeza, nrocorrdoc, xIdLibroRef As Long
        Dim xexento, xsuma, xneto, xexe, xiva, xespecifico, xiva_re, xtotal2, vcredconstruc As Double
        Dim wrecuperable, wiva_nr As Double
        Dim xdiascred As Long
        Const x1 As Double = 0
        ' The book is "Compras" for three of the aTipoDoc names and "Ventas" for any other type.
        xlibro = IIf(vtipodoc = aTipoDoc(5) Or vtipodoc = aTipoDoc(7) Or vtipodoc = aTipoDoc(39), "Compras", "Ventas")
        xmotivonorecuperar = ""
        fechacredito = DTPFechaDoc.Value
        fechavence = CType(DTPFechaDoc.Value.ToString, Date)
        fechaemis = DTPFechaDoc.Value
        xpago = TxtFormaPago.Text
        xtipodoc = vtipodoc
        xrut = oRegistro("RutClte").ToString
        xdescripcion = oRegistro("descripcion").ToString
        ' The book number comes from the search box TxtNroDoc. Text that does not convert to Long
        ' raises InvalidCastException before any Try.
        xnrodoc = CType(TxtNroDoc.Text, Long)
        xidper = CType(oRegistro("idPer").ToString, Long)
        xIdLibroCabeza = x1
        ' Busca_Ref_Cont gives the book header of the document this invoice references, or 0.
        xIdLibroRef = Busca_Ref_Cont(vIdDTECabeza)
        nrocorrdoc = x1
        xexento = x1
        xsuma = oRegistro("valorMonto").ToString
        xneto = oRegistro("valorMonto").ToString * CDbl(TxtCambio.Text)
        xexe = x1
        xiva = oRegistro("valorMonto").ToString * CDbl(TxtCambio.Text) * vivanum
        xespecifico = x1
        xiva_re = x1
        vcredconstruc = 0
        xtotal2 = oRegistro("valorMonto").ToString * CDbl(TxtCambio.Text) + oRegistro("valorMonto").ToString * CDbl(TxtCambio.Text) * vivanum
        xdiascred = Dias_FVence(xpago)
        fechapago = CALCULA_FVENCE(fechaemis, fechacredito, fechavence, xdiascred)

        ' Each amount goes through Decimal ToString("N0"), which rounds to a whole number with
        ' group separators, and back to Double on assignment. With valorMonto 1000 at 912.34568,
        ' neto becomes 912346, IVA 173346 and total 1085691.
        xexento = CDec(xexento).ToString("N0")
        xsuma = CDec(xsuma).ToString("N0")
        xneto = CDec(xneto).ToString("N0")
        xexe = CDec(xexe).ToString("N0")
        xiva = CDec(xiva).ToString("N0")
        xespecifico = CDec(xespecifico).ToString("N0")
        xiva_re = CDec(xiva_re).ToString("N0")
        vcredconstruc = CDec(vcredconstruc).ToString("N0")
        xtotal2 = CDec(xtotal2).ToString("N0")
        ' A difference of at most 1 is absorbed into IVA. In that example neto plus IVA is 1085692
        ' against a total of 1085691, so IVA becomes 173345. A larger gap shows the error and
        ' returns 0 before anything is written.
        If xtotal2 <> xneto + xexe + xiva + xespecifico - xiva_re - vcredconstruc Then
            If Math.Abs(xtotal2 - xneto - xexe - xiva - xespecifico + xiva_re + vcredconstruc) > 1 Then 'hay un descuadre mayor a un peso
                MsgBox("ERROR. Documento descuadrado. Chequee totales . Proceso Abortado.")
                Return 0
            Else
                xiva = xtotal2 - xneto - xexe - xespecifico + xiva_re + vcredconstruc
            End If
        End If

        Try

            ' The first of VELTEVIK_Fecha's month is built as day-month-year text. When the document
            ' date is three or more months earlier and IVA is nonzero, all IVA goes to
            ' non-recoverable; e.g. document month 1 and period month 4 give 3.
            If DateDiff(DateInterval.Month, Convert.ToDateTime(fechacredito), Convert.ToDateTime("01-" & Month(VELTEVIK_Fecha) & "-" & Year(VELTEVIK_Fecha))) >= 3 And xiva <> 0 Then
                wrecuperable = x1
                wiva_nr = xiva
                xmotivonorecuperar = aComboMotivoNorecuperaIVA(1)
            Else
                wrecuperable = xiva
                wiva_nr = x1
                xmotivonorecuperar = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try

            Abre_Coneccion(False)

            Dim oComd1 As SqlCommand
            Dim oParam As SqlParameter

            oComd1 = New SqlCommand("TORVEREX_contlibrocabeza_Grabar", Conn)
            oComd1.CommandType = CommandType.StoredProcedure

            oParam = New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            oParam.Value = 0
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@tipolibro", SqlDbType.VarChar, 20)
            oParam.Value = xlibro
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            oParam.Value = VELTEVIK_Cliente
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            oParam.Value = VELTEVIK_Empresa
            oComd1.Parameters.Add(oParam)

            'Contador de transacciones
            oParam = New SqlParameter("@NroCorr", SqlDbType.BigInt)
            oParam.Value = 0
            oComd1.Parameters.Add(oParam)

            ' @ano and @mes take the working period from VELTEVIK_Fecha, not from the document
            ' date.
            oParam = New SqlParameter("@ano", SqlDbType.Int)
            oParam.Value = Year(VELTEVIK_Fecha)
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@mes", SqlDbType.Int)
            oParam.Value = Month(VELTEVIK_Fecha)
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            oParam.Value = CType(fechavence, Date)
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            oParam.Value = CType(fechaemis, Date)
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@FechaPago", SqlDbType.VarChar, 10)

            oParam.Value = CType(fechapago, Date)

            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@FormaPago", SqlDbType.VarChar, 40)
            oParam.Value = xpago
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            oParam.Value = xtipodoc
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@NroDoc", SqlDbType.BigInt)
            oParam.Value = xnrodoc
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            oParam.Value = CType(fechacredito, Date)

            oComd1.Parameters.Add(oParam)

            ' The total is sent twice, as @totaldoc and @total; after the rounding above, all
            ' amounts here are whole numbers.
            oParam = New SqlParameter("@totaldoc", SqlDbType.Money)
            oParam.Value = CDbl(xtotal2)
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@idper", SqlDbType.BigInt)
            oParam.Value = xidper
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@rut", SqlDbType.VarChar, 30)
            oParam.Value = xrut
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            oParam.Value = xdescripcion
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
            oParam.Value = aEstadoCont(1)
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            oParam.Value = aEstadoAprobado(1)
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
            oParam.Value = aTipoDigitacion(1)
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@suma", SqlDbType.Money)
            oParam.Value = xsuma
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@neto", SqlDbType.Money)
            oParam.Value = xneto
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@exento", SqlDbType.Money)
            oParam.Value = xexe
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@iva", SqlDbType.Money)
            oParam.Value = xiva
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@especifico", SqlDbType.Money)
            oParam.Value = xespecifico
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@ivaret", SqlDbType.Money)
            oParam.Value = xiva_re
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@total", SqlDbType.Money)
            oParam.Value = xtotal2
            oComd1.Parameters.Add(oParam)

            ' IVA is sent either all recoverable or all non-recoverable with its reason, as chosen
            ' above. The common-use and fixed-asset shares are sent as 0.
            oParam = New SqlParameter("@ivarecuperable", SqlDbType.Money)
            oParam.Value = wrecuperable
            oComd1.Parameters.Add(oParam)
            oParam = New SqlParameter("@ivausocomun", SqlDbType.Money)
            oParam.Value = 0
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@ivaactivofijo", SqlDbType.Money)
            oParam.Value = 0
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@MotivoNorecuperaIva", SqlDbType.VarChar, 30)
            oParam.Value = xmotivonorecuperar
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@codmotivo", SqlDbType.BigInt)
            oParam.Value = 0
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@ivanrmonto", SqlDbType.Money)
            oParam.Value = wiva_nr
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            oParam.Value = xIdLibroRef
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@credconstruc", SqlDbType.Money)
            oParam.Value = vcredconstruc
            oComd1.Parameters.Add(oParam)

            ' xiva_re and xespecifico are fixed at 0 in this method, so @porcivaret is 0 and both
            ' concept strings go out empty.
            oParam = New SqlParameter("@porcivaret", SqlDbType.Money)
            If xiva <> 0 Then
                oParam.Value = xiva_re * 100 / xiva
            Else
                oParam.Value = 0
            End If
            oComd1.Parameters.Add(oParam)


            oParam = New SqlParameter("@conceptoespecifico", SqlDbType.VarChar, 30)
            If xespecifico <> 0 Then
                oParam.Value = "28.Imp.Esp.Diesel"
            Else
                oParam.Value = ""
            End If
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@conceptoivaret", SqlDbType.VarChar, 30)
            If xiva_re <> 0 Then
                oParam.Value = "41.Iva Ret.Construcción"
            Else
                oParam.Value = ""
            End If
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@Supermercado", SqlDbType.VarChar, 2)
            oParam.Value = "No"
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@netocom", SqlDbType.Money)
            oParam.Value = 0
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@exentocom", SqlDbType.Money)
            oParam.Value = 0
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@ivacom", SqlDbType.Money)
            oParam.Value = 0
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@IdLibroCabezaAct", SqlDbType.BigInt)
            oParam.Direction = ParameterDirection.Output
            oComd1.Parameters.Add(oParam)

            oParam = New SqlParameter("@NroCorrAct", SqlDbType.BigInt)
            oParam.Direction = ParameterDirection.Output
            oComd1.Parameters.Add(oParam)

            ' ExecuteNonQuery fills the output parameters. oParam is the last one added,
            ' @NroCorrAct, so nrocorrdoc gets that number while the function returns the book
            ' header id.
            oComd1.ExecuteNonQuery()

            xIdLibroCabeza = oComd1.Parameters("@IdLibroCabezaAct").Value
            nrocorrdoc = oParam.Value

            'Aqui Trasladamos el detalle de la nota 
            Dim oCommand As SqlCommand
            ' The line-transfer procedure receives both the new book header id and the invoice
            ' header id. It runs on the connection opened above, with no transaction around these
            ' three statements.
            oCommand = New SqlCommand("TORVEREX_contlibrodetalle_GrabarTrasladoE", Conn)
            oCommand.CommandType = CommandType.StoredProcedure

            oParam = New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            oParam.Value = xIdLibroCabeza
            oCommand.Parameters.Add(oParam)

            oParam = New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            oParam.Value = vIdDTECabeza
            oCommand.Parameters.Add(oParam)

            oCommand.ExecuteNonQuery()

            Dim oCommand1 As New SqlCommand()
            ' Stores the new book header id on the invoice header, which is the column
            ' Busca_Ref_Cont reads when a later document references this invoice.
            oCommand1.CommandText = String.Format("Update FE_DocCabeza Set IdLibroCabeza=" & xIdLibroCabeza & " where IdDTECabeza=" & vIdDTECabeza)
            oCommand1.Connection = Conn
            oCommand1.ExecuteNonQuery()

            Cierra_Coneccion()

            Trasladar_Documento = xIdLibroCabeza

        Catch exc As Exception
            ' A failure shows the exception and returns 0, so EXPORTA_CONTABILIDAD skips
            ' centralization.
            MsgBox(exc.ToString)
            Trasladar_Documento = 0
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Centralizes a book entry with one of two procedures, then notifies approvers through
    ''' Envia_Email_Aprobadores. A country other than Chile, or one specific client code paired with
    ''' a different company code, uses the M procedure once the validation function confirms setup
    ''' for the period year. All other cases use the plain procedure. A procedure error is shown,
    ''' and the connection is still closed and the email still sent.
    ''' </summary>
    Private Sub Centralizar_Documento(ByVal vidlibrocabeza As Long, ByVal vtipodoc As String, ByVal vnrodoc As Long)

        Dim xtipodoc As String
        Dim xnrodoc As Long

        xtipodoc = vtipodoc
        xnrodoc = vnrodoc


        Abre_Coneccion(False)
        Dim oComd1 As SqlCommand
        Dim oParam As SqlParameter


        If VELTEVIK_Pais.ToUpper.ToString <> "CHILE" Or (VELTEVIK_Cliente.ToUpper.ToString = "TORVEREX" And VELTEVIK_Empresa.ToUpper.ToString <> "TORVEREX") Then

            If Not TORVEREX_ValidaCuentasCentralizacion(vidlibrocabeza, CType(Year(VELTEVIK_Fecha), Short)) Then
                MsgBox("Documento sin Configuracion de centralización.")
                Exit Sub
            End If

            oComd1 = New SqlCommand("TORVEREX_contlibrocabeza_centralizarM", Conn)

        Else

            oComd1 = New SqlCommand("TORVEREX_contlibrocabeza_centralizar", Conn)

        End If

        oComd1.CommandType = CommandType.StoredProcedure

        oParam = New SqlParameter("@Idlibrocabeza", SqlDbType.BigInt)
        oParam.Value = vidlibrocabeza
        oComd1.Parameters.Add(oParam)

        oParam = New SqlParameter("@estadocont", SqlDbType.VarChar, 20)
        oParam.Value = aEstadoCont(1)
        oComd1.Parameters.Add(oParam)

        oParam = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        oParam.Value = xtipodoc
        oComd1.Parameters.Add(oParam)


        Try

            oComd1.ExecuteReader()

        Catch exc As Exception
            MsgBox(exc.ToString)
        End Try

        Cierra_Coneccion()

        Envia_Email_Aprobadores("", "Libros Contables", xtipodoc, CStr(xnrodoc), vidlibrocabeza)

    End Sub

    ''' <summary>
    ''' Finds the book entry of the document this invoice references. It reads the first reference
    ''' row of the invoice header, then looks up the invoice header with that type and folio for the
    ''' same client and company, comparing the folio as text. It returns that header's
    ''' IdLibroCabeza, or 0 when there is no reference, no match, a DBNull id or an error.
    ''' </summary>
    Private Function Busca_Ref_Cont(ByVal vIdDTECabeza As Long) As Long

        Dim xtipodocref As String : Dim xfolioref As String
        Dim oCommand As SqlCommand
        Dim oReader As SqlDataReader
        Dim vIdLibroCabeza As Long


        Abre_Coneccion(False)
        Try
            oCommand = New SqlCommand()
            oCommand.CommandText = String.Format("Select TpoDocRef,FolioRef from FE_DocReferencia where IdDTECabeza=" & vIdDTECabeza)
            oCommand.Connection = Conn
            oReader = oCommand.ExecuteReader()


            If oReader.Read Then
                ' A DBNull type or folio is stored as "0" in these String variables. That is not
                ' empty, so the lookup below still runs, with 0.
                xtipodocref = IIf(DBNull.Value.Equals(oReader("TpoDocRef")), 0, oReader("TpoDocRef"))
                xfolioref = IIf(DBNull.Value.Equals(oReader("FolioRef")), 0, oReader("FolioRef"))
            Else
                xtipodocref = ""
                xfolioref = ""
            End If
            oReader.Close()


            If xtipodocref <> "" And xfolioref <> "" Then
                oCommand.CommandText = String.Format("Select IdLibroCabeza from FE_DocCabeza where Cliente=@cliente and Empresa=@empresa and TipoDTE=@tipodte and CONVERT(VARCHAR(10),Folio)=@folio")
                oCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
                oCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
                oCommand.Parameters.AddWithValue("@tipodte", xtipodocref)
                oCommand.Parameters.AddWithValue("@folio", xfolioref)
                oCommand.Connection = Conn
                oReader = oCommand.ExecuteReader()


                If oReader.Read Then
                    vIdLibroCabeza = IIf(DBNull.Value.Equals(oReader("IdLibroCabeza")), 0, oReader("IdLibroCabeza"))
                Else
                    vIdLibroCabeza = 0
                End If
                oReader.Close()
            Else
                vIdLibroCabeza = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Cierra_Coneccion()

        Busca_Ref_Cont = vIdLibroCabeza

    End Function

    ''' <summary>
    ''' Double-clicking the Sel header sets every row from the first row's state: if row 0 is
    ''' ticked, all rows are cleared, otherwise all are ticked. With row 0 unticked and row 5
    ''' ticked, for example, both end up ticked.
    ''' </summary>
    Private Sub GrillaFact_DoubleClickHeader(sender As System.Object, e As Infragistics.Win.UltraWinGrid.DoubleClickHeaderEventArgs) Handles GrillaFact.DoubleClickHeader
        Dim iBand As UltraGridBand
        Dim iRow As UltraGridRow
        Dim xsel As Boolean

        If e.Header.Column.Key.Equals("Sel") Then


            iBand = GrillaFact.DisplayLayout.Bands(0)
            xsel = False
            For Each iRow In iBand.GetRowEnumerator(GridRowType.DataRow)

                If iRow.Index = 0 Then
                    If iRow.Cells("Sel").Value = True Then
                        xsel = False
                    Else
                        xsel = True
                    End If

                End If

                iRow.Cells("Sel").Value = xsel
            Next iRow


        End If
    End Sub

End Class
