' Loads the lines of one order into an in-memory table and saves them, one procedure call each, as
' detail lines of the document whose header id is in TxtIdDTECabeza. Llena_DetalleFactu fills a
' DataSet from the order named by TxtIdOCabeza. GrabarDetNV walks the first table of the set it is
' given, reading the columns Llena_DetalleFactu produces, and passes each row's values to
' GrabarFact, which writes the line. All database work goes through the shared connection Conn,
' which is opened by Abre_Coneccion and closed by Cierra_Coneccion around every single call.
' Option Compare Text makes string equality here ignore case.
Option Compare Text

Imports System
Imports System.Object


Partial Public Class FormDTEVentaDocE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves one detail line and answers True only when the procedure ran and its output was read;
    ''' any exception leaves the default False. Numeric text is converted here: TxtIdDetalle and
    ''' txtidguia go through Val, so "57" gives 57 and "" or "abc" gives 0. TxtDescDet goes through
    ''' CDbl instead, so an empty or non-numeric string throws and the line is reported as failed.
    ''' </summary>
    Private Function GrabarFact(ByVal TxtIdDetalle As String, ByVal txtidguia As String, ByVal TxtIdRec As String,
                           ByVal TxtNombre As String,
                           ByVal xnotas As String,
                           ByVal txtCantidad As Double, ByVal TxtUniEmbalaje As String,
                           ByVal TxtPrecio As Double, ByVal TxtPrecioMoneda As Integer,
                           ByVal wcambio As Double,
                           ByVal TxtDescDet As String, ByVal txtdescvalor As Double, ByVal TxtSubTot As Double,
                           ByVal tasaImp As Double, ByVal txtvalImp As Double, ByVal ComboLineaExenta As String, ByVal ComboImpuesto As String, ByVal TFlete As Double) As Boolean
        Try
            ' The connection is opened before the command is built, and the Finally closes it
            ' whether the call succeeds or throws, so every line saved costs its own open and
            ' close.
            Abre_Coneccion(False)

            '@IdDTEDetalle            ,@IdDTECabeza ,@idguia         ,@vlrcodigo ,@indexe,@nombre,@notas,@qtyref,@unmdref,@PrcRef,@qtyitem,@unmditem,@Precio,@preciomoneda,@fctconv,
            '@descuentopct           ,@descuentomonto          ,@impuestotipo,@montoitem,
            '@IdDTEDetalleAct BigInt OutPut 

            Dim cmd As New SqlClient.SqlCommand("TORVEREX_FEventadocdetalle_Grabar", Conn)
            ' With StoredProcedure the parameters travel by name, so the order in which they are
            ' added below does not matter, but every name added must exist in the procedure.
            cmd.CommandType = CommandType.StoredProcedure
            Dim p2 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDTEDetalle", SqlDbType.BigInt)
            p2.Value = Val(TxtIdDetalle)
            cmd.Parameters.Add(p2)
            Dim p3 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            ' The header id is passed as the text box's raw string, and SqlClient converts it to a
            ' 64-bit integer only when the command runs. An empty or non-numeric box therefore
            ' makes ExecuteReader throw, and the line is counted as failed.
            p3.Value = Me.TxtIdDTECabeza.Text
            cmd.Parameters.Add(p3)
            Dim p12 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idguia", SqlDbType.BigInt)
            p12.Value = Val(txtidguia)
            cmd.Parameters.Add(p12)

            Dim p6 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@vlrcodigo", SqlDbType.VarChar, 20)
            p6.Value = TxtIdRec
            cmd.Parameters.Add(p6)
            Dim p7 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@indexe", SqlDbType.VarChar, 2)
            ' Under Option Compare Text this test ignores case, so "Si", "SI" and "si" all give 1,
            ' while anything else, including "No" and "", gives 0. The integer then goes into a
            ' two-character varchar field.
            p7.Value = IIf(ComboLineaExenta = "Si", 1, 0)
            cmd.Parameters.Add(p7)
            Dim p9 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar, 80)
            p9.Value = TxtNombre
            cmd.Parameters.Add(p9)
            Dim p13 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@notas", SqlDbType.VarChar, 100)
            p13.Value = xnotas
            cmd.Parameters.Add(p13)

            Dim p14 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@qtyref", SqlDbType.Money)
            ' The three reference fields (quantity, unit and price) are sent as NULL on every
            ' call, whatever the caller passes.
            p14.Value = DBNull.Value
            cmd.Parameters.Add(p14)
            Dim p15 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@unmdref", SqlDbType.VarChar, 4)
            p15.Value = DBNull.Value
            cmd.Parameters.Add(p15)
            Dim p10 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@prcref", SqlDbType.Money)
            p10.Value = DBNull.Value
            cmd.Parameters.Add(p10)
            Dim p11 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@qtyitem", SqlDbType.Money)
            p11.Value = CDbl(txtCantidad)
            cmd.Parameters.Add(p11)
            Dim p8 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@unmditem", SqlDbType.VarChar, 4)
            p8.Value = TxtUniEmbalaje
            cmd.Parameters.Add(p8)
            Dim p4 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Precio", SqlDbType.Money)
            p4.Value = TxtPrecio
            cmd.Parameters.Add(p4)
            Dim p5 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@preciomoneda", SqlDbType.Money)
            ' The currency argument is an Integer widened to Double for a money field. GrabarDetNV
            ' always passes 0 here, as it does for the exchange rate.
            p5.Value = CDbl(TxtPrecioMoneda)
            cmd.Parameters.Add(p5)
            Dim p16 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@fctconv", SqlDbType.Money)
            p16.Value = wcambio
            cmd.Parameters.Add(p16)
            '@descuentopct           ,@descuentomonto          ,@impuestotipo,@montoitem,
            Dim p17 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@descuentopct", SqlDbType.Money)
            p17.Value = CDbl(TxtDescDet)
            cmd.Parameters.Add(p17)
            Dim p18 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@descuentomonto", SqlDbType.Money)
            p18.Value = txtdescvalor
            cmd.Parameters.Add(p18)
            Dim p19 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@impuestotipo", SqlDbType.Int)
            ' Val reads only the leading number of the text, so "14" or "14 x" gives 14 and text
            ' with no leading digits gives 0. The result goes into an int field.
            p19.Value = Val(ComboImpuesto)
            cmd.Parameters.Add(p19)
            Dim p20 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@montoitem", SqlDbType.Money)
            p20.Value = TxtSubTot
            cmd.Parameters.Add(p20)

            Dim p25 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            ' @idrec is always NULL. The item code the caller supplies travels in @vlrcodigo
            ' instead.
            p25.Value = DBNull.Value
            cmd.Parameters.Add(p25)
            Dim p28 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            ' @cresultado takes VELTEVIK_CResultado as it stands when the call is made. Every line
            ' of a batch gets the same value unless it changes between calls.
            p28.Value = VELTEVIK_CResultado
            cmd.Parameters.Add(p28)
            Dim p35 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@impuestoporc", SqlDbType.Money)
            p35.Value = tasaImp
            cmd.Parameters.Add(p35)
            Dim p36 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@impuestovalor", SqlDbType.Money)
            p36.Value = txtvalImp
            cmd.Parameters.Add(p36)
            ' The same TxtSubTot fills both @montoitem and @subtot, so the two always match for a
            ' line.
            Dim p322 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@subtot", SqlDbType.Money)
            p322.Value = TxtSubTot
            cmd.Parameters.Add(p322)
            Dim p323 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@FleteTotal", SqlDbType.Money)
            p323.Value = TFlete
            cmd.Parameters.Add(p323)

            Dim p104 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDTEDetalleAct", SqlDbType.BigInt)
            ' No value is sent for this parameter; the procedure fills it with the saved line's
            ' id.
            p104.Direction = ParameterDirection.Output
            cmd.Parameters.Add(p104)
            Dim p323a As SqlClient.SqlParameter = New SqlClient.SqlParameter("@TipoNV", SqlDbType.VarChar, 20)
            p323a.Value = Me.txtTipoNV.Text
            cmd.Parameters.Add(p323a)

            ' The reader is closed straight away because SqlClient fills output parameters only
            ' once the result stream is closed. Reading p104.Value before Close would not yet give
            ' the procedure's value.
            cmd.ExecuteReader().Close()
            TxtIdDetalle = p104.Value
            ' Reached only when ExecuteReader and the read of the output id both completed without
            ' an exception.
            GrabarFact = True
        Catch x As Exception
            ' A failure on one line shows the message and answers False. GrabarDetNV then
            ' carries on with the next row, and lines saved before it remain saved.
            MsgBox(x.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Function
    ''' <summary>
    ''' Sends every row of the first table to GrabarFact, one stored procedure call per row, in
    ''' table order. Answers how many lines failed to save (0 when all were saved).
    ''' </summary>
    Public Function GrabarDetNV(ByVal dtsDetalleNV As DataSet) As Integer
        'Creando estructura dtsDetalleFactu
        Dim dtsDetalleFactu As DataSet = New DataSet
        Dim dttDetalleFactu As DataTable = New DataTable

        dtsDetalleFactu.Tables.Clear()

        Dim columna As DataColumn
        Dim rowfila As DataRow

        columna = New DataColumn("IDODetalle", Type.GetType("System.Int32"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("idGuia", Type.GetType("System.Int32"))
        dttDetalleFactu.Columns.Add(columna)

        columna = New DataColumn("NroLinDet", Type.GetType("System.Int32"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("VlrCodigo", Type.GetType("System.Int32"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("IndExe", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("NumItem", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("Notas", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("QTyref", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("UnmdRef", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("PrcRef", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("QtyItem", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("UnmdItem", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("prcItem", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("DescuentoPct", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("DescuentoMonto", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("RecargoPct", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("RecargoMonto", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("MontoItem", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("CodImpAdic", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("UnmItem", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("idrec", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("cResultado", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("impuestoporc", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("impuestovalor", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("impuestocuenta", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("indAgente", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("ValorFlete", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)

        rowfila = dttDetalleFactu.NewRow
        dtsDetalleFactu.Tables.Add(dttDetalleFactu)

        ' item runs from 0 to the row count read when the loop starts. For example, a row with
        ' IDODetalle 57, Cantidad 3, UniEmbalaje "CJ", Precio 1200, DescDet 0, SubTot 3600 and
        ' ValorFlete 0 gives @IdDTEDetalle 0, @idguia 57, @qtyitem 3, @unmditem "CJ", @Precio
        ' 1200, @descuentopct 0, @montoitem 3600, @subtot 3600 and @FleteTotal 0. IDODetalle from
        ' the order feeds @idguia, not the detail id.
        Dim item As Integer
        ' The source rows must have the columns produced by Llena_DetalleFactu. A DBNull in any of
        ' them makes CStr or CDbl throw here, outside any Try, and rows already sent are not
        ' undone. An empty table makes no calls.
        For item = 0 To dtsDetalleNV.Tables(0).Rows.Count - 1
            ' Cantidad is passed as the quantity and UniEmbalaje as TxtUniEmbalaje, so @unmditem
            ' receives the packing unit. Currency, exchange rate, discount amount, tax rate and tax value are
            ' sent as 0. "No" makes @indexe 0, and "" makes @impuestotipo 0 through Val. The
            ' detail id "0" goes to @IdDTEDetalle on every call. A line not saved is counted.
            If Not GrabarFact(CStr(0), CStr(dtsDetalleNV.Tables(0).Rows(item)("IDODetalle")), CStr(dtsDetalleNV.Tables(0).Rows(item)("IdRec")),
                       CStr(dtsDetalleNV.Tables(0).Rows(item)("Nombre")), CStr(dtsDetalleNV.Tables(0).Rows(item)("Notas")),
                       CDbl(dtsDetalleNV.Tables(0).Rows(item)("Cantidad")), CStr(dtsDetalleNV.Tables(0).Rows(item)("UniEmbalaje")), Convert.ToDouble(dtsDetalleNV.Tables(0).Rows(item)("Precio")), 0, 0, CStr(dtsDetalleNV.Tables(0).Rows(item)("DescDet")), 0, CDbl(dtsDetalleNV.Tables(0).Rows(item)("SubTot")), 0, 0, "No", "", CDbl(dtsDetalleNV.Tables(0).Rows(item)("ValorFlete"))) Then GrabarDetNV += 1
        Next item
    End Function
    ''' <summary>
    ''' Answers a DataSet with one table of 22 columns, holding one row per row the search procedure
    ''' returns, in the order the reader gives them. The set is returned even when the load fails,
    ''' so a caller can always read Tables(0). NroSRObra is declared but never filled, so it is
    ''' DBNull in every row.
    ''' </summary>
    Function Llena_DetalleFactu() As DataSet
        Dim contador As Integer = 0
        'Creando estructura dtsDetalleFactu
        Dim dtsDetalleFactu As DataSet = New DataSet
        Dim dttDetalleFactu As DataTable = New DataTable

        dtsDetalleFactu.Tables.Clear()

        Dim columna As DataColumn

        columna = New DataColumn("IDODetalle", Type.GetType("System.Int32"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("IdRec", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("Nombre", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("Unidad", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("UniEmbalaje", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("Cantidad", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("Precio", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("DescDet", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("SubTot", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("CantCompra", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("TotalCompra", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("Notas", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("Habitacion", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("desde", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("hasta", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("ffacturacion", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("EstadoLinea", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("NroSRObra", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("ModoOC", Type.GetType("System.String"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("ValorFlete", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("FleteUnitario", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)
        columna = New DataColumn("saldo", Type.GetType("System.Double"))
        dttDetalleFactu.Columns.Add(columna)

        ' The table goes into the set before any row is read. An order with no lines, or a failure
        ' before the first Read, still yields the full column layout with zero rows.
        dtsDetalleFactu.Tables.Add(dttDetalleFactu)

        Dim rdr1 As SqlClient.SqlDataReader = Nothing
        Try
            Abre_Coneccion(False)

            Dim CMD1 As New SqlClient.SqlCommand
            ' The procedure runs through an exec text command rather than
            ' CommandType.StoredProcedure, so the three values bind by position in the order
            ' written after the procedure name.
            CMD1.CommandText = "exec TORVEREX_Ventaocdetalle_buscar @Cliente, @Empresa, @IdOCabeza"
            ' Prefixing "" turns each value into a String, so a member that is Nothing is sent as
            ' an empty string. AddWithValue then types all three parameters as nvarchar, including
            ' the header id taken from TxtIdOCabeza.
            CMD1.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            CMD1.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            CMD1.Parameters.AddWithValue("@IdOCabeza", "" & Me.TxtIdOCabeza.Text)
            ' CommandTimeout is in seconds, so 15000 lets the query run for a little over four
            ' hours before SqlClient stops waiting.
            CMD1.CommandTimeout = 15000
            CMD1.Connection = Conn
            rdr1 = CMD1.ExecuteReader()

            ' contador always equals the index of the row just added by Rows.Add(), which starts
            ' with every column DBNull. The nth row the reader returns therefore fills the nth
            ' table row.
            While rdr1.Read()
                dtsDetalleFactu.Tables(0).Rows.Add()
                ' A NULL becomes "" in the String columns other than IdRec, and stays DBNull in IdRec
                ' and in the Int32 and Double columns. On any other error the Catch
                ' ends the load, and the rows added so far stay in the set, including the partly
                ' filled one.
                dtsDetalleFactu.Tables(0).Rows(contador)("IDODetalle") = IIf(DBNull.Value.Equals(rdr1("IDODetalle")), DBNull.Value, rdr1("IDODetalle"))
                dtsDetalleFactu.Tables(0).Rows(contador)("IdRec") = IIf(DBNull.Value.Equals(rdr1("IdRec")), DBNull.Value, rdr1("IdRec"))
                dtsDetalleFactu.Tables(0).Rows(contador)("Nombre") = IIf(DBNull.Value.Equals(rdr1("Nombre")), "", rdr1("Nombre"))
                dtsDetalleFactu.Tables(0).Rows(contador)("Unidad") = IIf(DBNull.Value.Equals(rdr1("Unidad")), "", rdr1("Unidad"))
                dtsDetalleFactu.Tables(0).Rows(contador)("UniEmbalaje") = IIf(DBNull.Value.Equals(rdr1("UniEmbalaje")), "", rdr1("UniEmbalaje"))
                dtsDetalleFactu.Tables(0).Rows(contador)("Cantidad") = IIf(DBNull.Value.Equals(rdr1("Cantidad")), DBNull.Value, rdr1("Cantidad"))
                dtsDetalleFactu.Tables(0).Rows(contador)("Precio") = IIf(DBNull.Value.Equals(rdr1("Precio")), DBNull.Value, rdr1("Precio"))
                dtsDetalleFactu.Tables(0).Rows(contador)("SubTot") = IIf(DBNull.Value.Equals(rdr1("SubTot")), DBNull.Value, rdr1("SubTot"))
                dtsDetalleFactu.Tables(0).Rows(contador)("DescDet") = IIf(DBNull.Value.Equals(rdr1("DescDet")), DBNull.Value, rdr1("DescDet"))
                dtsDetalleFactu.Tables(0).Rows(contador)("CantCompra") = IIf(DBNull.Value.Equals(rdr1("CantCompra")), DBNull.Value, rdr1("CantCompra"))
                dtsDetalleFactu.Tables(0).Rows(contador)("TotalCompra") = IIf(DBNull.Value.Equals(rdr1("TotalCompra")), DBNull.Value, rdr1("TotalCompra"))
                ' Several names here differ in case from the declared columns (notas, Hasta,
                ' FFacturacion, Saldo). Both the reader and the DataTable fall back to a
                ' case-insensitive match, so these resolve to the intended columns.
                dtsDetalleFactu.Tables(0).Rows(contador)("Notas") = IIf(DBNull.Value.Equals(rdr1("notas")), "", rdr1("notas"))
                dtsDetalleFactu.Tables(0).Rows(contador)("Habitacion") = IIf(DBNull.Value.Equals(rdr1("Habitacion")), "", rdr1("Habitacion"))
                dtsDetalleFactu.Tables(0).Rows(contador)("desde") = IIf(DBNull.Value.Equals(rdr1("desde")), "", rdr1("desde"))
                dtsDetalleFactu.Tables(0).Rows(contador)("hasta") = IIf(DBNull.Value.Equals(rdr1("Hasta")), "", rdr1("Hasta"))
                dtsDetalleFactu.Tables(0).Rows(contador)("FFacturacion") = IIf(DBNull.Value.Equals(rdr1("FFacturacion")), "", rdr1("FFacturacion"))
                dtsDetalleFactu.Tables(0).Rows(contador)("EstadoLinea") = IIf(DBNull.Value.Equals(rdr1("EstadoLinea")), "", rdr1("EstadoLinea"))
                dtsDetalleFactu.Tables(0).Rows(contador)("ModoOC") = IIf(DBNull.Value.Equals(rdr1("ModoOC")), "", rdr1("ModoOC"))
                ' Of the freight and balance columns, GrabarDetNV forwards only ValorFlete.
                ' FleteUnitario, Saldo, CantCompra, TotalCompra, Unidad and the date and status
                ' texts are loaded but not passed on by it.
                dtsDetalleFactu.Tables(0).Rows(contador)("ValorFlete") = IIf(DBNull.Value.Equals(rdr1("ValorFlete")), DBNull.Value, rdr1("ValorFlete"))
                dtsDetalleFactu.Tables(0).Rows(contador)("FleteUnitario") = IIf(DBNull.Value.Equals(rdr1("FleteUnitario")), DBNull.Value, rdr1("FleteUnitario"))
                dtsDetalleFactu.Tables(0).Rows(contador)("Saldo") = IIf(DBNull.Value.Equals(rdr1("Saldo")), DBNull.Value, rdr1("Saldo"))
                contador = contador + 1
            End While
            Llena_DetalleFactu = dtsDetalleFactu
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' The reader is closed before the connection, and only when ExecuteReader got far
            ' enough to return one.
            If rdr1 IsNot Nothing Then rdr1.Close()
            Cierra_Coneccion()
        End Try
        ' The set is assigned again after the Try so that the caller receives it even when the
        ' Catch ran. It is never Nothing, but after an error it may hold fewer rows than the
        ' procedure returned.
        Llena_DetalleFactu = dtsDetalleFactu
    End Function

End Class
