' Turns checked rows of Grilla2 into saved invoice documents. The click handler groups the rows by
' the value in cell 12 into an in-memory header table and a line table, then saves one header per
' group followed by its lines. obtieneDatosCabecera runs for every checked row and leaves its
' results in the form's shared Cab_ fields, which the handler reads right after it, so that call
' must come first. Saving uses GrabarCabeza for Chile or GrabarCabezaP for Peru, and the id each
' returns is handed to GrabarDetalle for that group's lines. Option Compare Text makes string
' equality tests, such as the currency check and the npais tests, ignore case.
Option Compare Text
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FormVentaNVporFacturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for both buttons. Work happens in two passes: the first walks every data row of band 0
    ''' and only fills the two DataTables, so an exit there writes nothing to the database; the
    ''' second saves what was collected. A currency mismatch or any error in the first pass leaves
    ''' the whole method.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click, ButtonFacturar.Click
        Dim rowInit As UltraGridBand = Grilla2.DisplayLayout.Bands(0)
        Dim row As UltraGridRow
        Dim llave As String
        Dim val As String
        ' Holds one row per distinct llave, which is grid cell 12. Most header fields come from
        ' the Cab_ values that obtieneDatosCabecera loads for the row's cell 11.
        Dim dtCabeza As New DataTable
        dtCabeza.Columns.Add("llave", GetType(String))
        dtCabeza.Columns.Add("idGuia", GetType(Integer))
        dtCabeza.Columns.Add("idPer", GetType(Integer))
        dtCabeza.Columns.Add("idCabeza", GetType(Integer))
        dtCabeza.Columns.Add("fechaEmision", GetType(String))
        dtCabeza.Columns.Add("fechaVence", GetType(String))
        dtCabeza.Columns.Add("valorMonto", GetType(Double))
        dtCabeza.Columns.Add("descripcion", GetType(String))
        dtCabeza.Columns.Add("estadoAprobado", GetType(String))
        dtCabeza.Columns.Add("nombre", GetType(String))
        dtCabeza.Columns.Add("obraCab", GetType(String))
        dtCabeza.Columns.Add("docRef", GetType(String))
        dtCabeza.Columns.Add("RutClte", GetType(String))
        dtCabeza.Columns.Add("formaPago", GetType(String))
        dtCabeza.Columns.Add("moneda", GetType(String))
        dtCabeza.Columns.Add("montoValorizado", GetType(Double))
        dtCabeza.Columns.Add("valorCambio", GetType(Double))
        dtCabeza.Columns.Add("Contacto", GetType(String))
        ' Holds one row per checked grid row, tied to its header through the same llave value.
        Dim dtDetalle As New DataTable
        dtDetalle.Columns.Add("llave", GetType(String))
        dtDetalle.Columns.Add("idPer", GetType(Integer))
        dtDetalle.Columns.Add("idGuia", GetType(Integer))
        dtDetalle.Columns.Add("idCabeza", GetType(Integer))
        dtDetalle.Columns.Add("Nro", GetType(String))
        dtDetalle.Columns.Add("codigopro", GetType(String))
        dtDetalle.Columns.Add("nombrepro", GetType(String))
        dtDetalle.Columns.Add("cantidad", GetType(Double))
        dtDetalle.Columns.Add("precio", GetType(Double))
        dtDetalle.Columns.Add("subtotal", GetType(Double))
        dtDetalle.Columns.Add("nota", GetType(String))
        dtDetalle.Columns.Add("valorCambio", GetType(Double))
        dtDetalle.Columns.Add("descuento", GetType(Double))

        Dim vNombre As String = ""
        Dim vTotalMontoValorizado = 0.0
        ' Counts headers created in the first pass; this is the number reported as invoiced unless
        ' the save pass fails.
        Dim i As Integer = 0
        Dim llavecab As String = ""
        Dim descrip As String = ""
        Dim obrapar As String = ""
        Dim sumaTotal As Object
        ' Set only for Chile or Peru, so for any other npais every row carries 0.0.
        Dim vparidad As Double = 0.0


        For Each row In rowInit.GetRowEnumerator(GridRowType.DataRow)
            llave = ""
            Try

                ' Only checked rows are processed; unchecked rows never touch the tables.
                If IIf(row.Cells("Sel").Value = True, True, False) Then
                    ' The currency text in cell 9 of each checked row must match cboMoneda. One
                    ' mismatch stops the run, and rows already collected are dropped because
                    ' nothing has been saved yet.
                    If CStr(row.Cells(9).Value) = Me.cboMoneda.Text Then

                    Else
                        MsgBox("No se realizó la facturación revise que las monedas estén iguales a la paridad")
                        Exit Sub
                    End If
                    If IIf(row.Cells("Sel").Value = True, True, False) Then
                        ' Refreshes the shared Cab_ fields for this row; the header Add below
                        ' reads them, so this call must stay before it.
                        obtieneDatosCabecera(CStr(row.Cells(11).Value))
                        llave = CStr(row.Cells(12).Value) 'numero de guia

                        ' The Find below searches the sorted view, so the sort on llave must be
                        ' set before it.
                        dtCabeza.DefaultView.Sort = "llave"

                        llavecab = ""
                        descrip = ""
                        obrapar = ""
                        val = ""
                        ' Cell 17 ends up in the header's Contacto column; a DBNull cell leaves it
                        ' as empty text.
                        If Not row.Cells(17).Value Is DBNull.Value Then
                            val = CStr(row.Cells(17).Value)
                        End If
                        ' Chile takes the rate in txtparidad, filled by informaValorParidad,
                        ' converted implicitly to Double; a non-numeric text throws and the catch
                        ' below ends the run. Peru always uses 1.
                        If npais = "Chile" Then
                            vparidad = Me.txtparidad.Text
                        End If
                        If npais = "Peru" Then
                            vparidad = 1
                        End If
                        ' Find returns -1 when no header has this key yet, so the first checked
                        ' row of a group creates the header and later rows only add to it.
                        If dtCabeza.DefaultView.Find(llave) = (-1) Then


                            ' A new header's valorMonto starts at the stored Cab_suma, while
                            ' montoValorizado starts at this row's cell 6 amount. docRef always
                            ' receives descrip, which is empty here.
                            dtCabeza.Rows.Add(llave, _
                                                CInt(row.Cells(11).Value), _
                                                CInt(Cab_idper), _
                                                CInt(row.Cells(11).Value), _
                                                Cab_femision, _
                                                Cab_fechavence, _
                                                CDbl(Cab_suma),
                                                ("Guia Nro :" & row.Cells(11).Value),
                                                Cab_estadoaprobado, _
                                                row.Cells(3).Value, _
                                                Cab_obra, _
                                                descrip, _
                                                Cab_rut,
                                                "Contado",
                                                CStr(row.Cells(9).Value),
                                                CDbl(row.Cells(6).Value),
                                                vparidad, val)
                            i = i + 1
                        Else
                            ' Each key has exactly one header row, so the SUM over that key is
                            ' just that row's current valorMonto.
                            sumaTotal = dtCabeza.Compute("SUM(valorMonto)", "llave='" & llave & "'")
                            ' The sum is written to the header row Find located. valorMonto and
                            ' montoValorizado both grow by the row amount. Example: a header at 100
                            ' and a next row of 50 on the same guide give 150.
                            Dim rowCab As DataRow = dtCabeza.DefaultView(dtCabeza.DefaultView.Find(llave)).Row
                            rowCab.Item("valorMonto") = CDbl(row.Cells(6).Value) + CDbl(sumaTotal)
                            rowCab.Item("montoValorizado") = CDbl(rowCab.Item("montoValorizado")) + CDbl(row.Cells(6).Value)
                        End If
                        ' Builds the line's nota text from both date cells cut to their first 10
                        ' characters, the rate, the currency cell and the cell 14 price. Example:
                        ' with rate 1 and price 2500 the text ends in "Paridad: 1", then the
                        ' currency, then "2500".
                        Dim rangoFechas As String = ""
                        Try
                            rangoFechas = "Desde: " & row.Cells(4).Value.ToString.Substring(0, 10) & " " & "Hasta: " & row.Cells(5).Value.ToString.Substring(0, 10) & " " & "Paridad: " & CStr(vparidad) & " " & row.Cells(9).Value.ToString() & " " & CDbl(row.Cells(14).Value).ToString()
                        Catch ex As Exception
                            rangoFechas = ""
                        End Try
                        ' Cell 13 fills cantidad, 14 precio, 6 subtotal and 15 descuento; the
                        ' line's idGuia comes from cell 12 and its idCabeza from cell 11.
                        dtDetalle.Rows.Add(llave, CInt(Cab_idper), CInt(row.Cells(12).Value), CInt(row.Cells(11).Value), CInt(row.Cells(1).Value), CStr(row.Cells(16).Value), CStr(row.Cells(3).Value), CDbl(row.Cells(13).Value), CDbl(row.Cells(14).Value), CDbl(row.Cells(6).Value), rangoFechas, vparidad, CDbl(row.Cells(15).Value))

                    End If
                End If
            Catch ex As Exception
                ' Any failure while collecting, such as a cell that CInt or CDbl cannot convert,
                ' abandons the whole run before anything is saved.
                MessageBox.Show("Error  Generando datos " & ex.Message)
                Exit Sub
            End Try
        Next
        Dim rgCab As DataRow
        Dim nGrabados As Integer = 0
        Try
            Dim nIdCabezaDoc As Integer
            ' Second pass: each collected header is saved, and then each of its own lines.
            For Each rgCab In dtCabeza.Rows
                Dim rsDet() As DataRow
                nIdCabezaDoc = 0
                ' Picks this header's lines by the same llave used to group them in the first
                ' pass.
                rsDet = dtDetalle.Select("llave = '" & rgCab("llave").ToString & "'")
                ' If npais is neither value, nIdCabezaDoc stays 0 and the lines are saved against
                ' 0. GrabarCabeza passes its own failures on to the handler below.
                If npais = "Chile" Then
                    nIdCabezaDoc = GrabarCabeza(rgCab)
                End If
                If npais = "Peru" Then
                    nIdCabezaDoc = GrabarCabezaP(rgCab)
                End If
                ' Every line of the group is written against the id returned for its header.
                For Each rgDet As DataRow In rsDet
                    GrabarDetalle(rgDet, nIdCabezaDoc)
                Next
                ' Counted only after the header and all its lines were saved without an exception.
                nGrabados = nGrabados + 1

            Next
        Catch ex As Exception
            ' Headers saved before the failure stay saved; nothing in this method undoes them.
            MessageBox.Show(ex.Message)
            ' i becomes the count of headers already saved in this loop, so the failure message
            ' only shows when none were saved.
            i = nGrabados
        End Try
        ' Without an exception, i is the number of headers built in the first pass, which equals
        ' the number saved.
        If i > 0 Then
            MessageBox.Show("Se han facturado " & i.ToString & " Documentos con exito")
            ' The list is reloaded only when at least one document was reported as invoiced.
            BuscarNVporFacturar()
        Else
            MessageBox.Show("No se realizo la facturacion")
        End If

    End Sub

    ''' <summary>
    ''' Maps the position in the currency combo to a rate in txtparidad. Index 0 gives a fixed 1,
    ''' and indexes 1 to 4 look up the value for the document date under the names UF, Dolar, Euro
    ''' and UTM. Any other index, such as -1 when nothing is selected, leaves txtparidad as it was.
    ''' </summary>
    Private Sub informaValorParidad()
        If cboMoneda.SelectedIndex = 0 Then
            txtparidad.Text = 1
        End If
        If cboMoneda.SelectedIndex = 1 Then
            txtparidad.Text = ObtieneValorMoneda(DTPFechaDoc.Value, "UF")
        End If
        If cboMoneda.SelectedIndex = 2 Then
            txtparidad.Text = ObtieneValorMoneda(DTPFechaDoc.Value, "Dolar")
        End If
        If cboMoneda.SelectedIndex = 3 Then
            txtparidad.Text = ObtieneValorMoneda(DTPFechaDoc.Value, "Euro")
        End If
        If cboMoneda.SelectedIndex = 4 Then
            txtparidad.Text = ObtieneValorMoneda(DTPFechaDoc.Value, "UTM")
        End If
    End Sub

    ''' <summary>
    ''' Loads one stored header by its id and copies its columns into the form's shared Cab_ fields,
    ''' turning each DBNull into an empty string. If no row matches, the fields keep what the
    ''' previous call left, and the caller then reads those values.
    ''' </summary>
    Private Sub obtieneDatosCabecera(ByVal idcabezaDoc As String)
        Abre_Coneccion(False)
        Dim SQLcomm As New SqlClient.SqlCommand
        Dim Reader As SqlClient.SqlDataReader

        SQLcomm.CommandText = "select idper, femision, fechavence,suma, descripcion,estadoaprobado,obra,rut from Ventaoccabeza where idocabeza = @idcabeza"
        ' The id travels as a command parameter rather than being joined into the SQL text.
        SQLcomm.Parameters.AddWithValue("@idcabeza", idcabezaDoc)
        SQLcomm.Connection = Conn
        Reader = SQLcomm.ExecuteReader()
        ' Only the first matching row is read.
        If Reader.Read Then
            Cab_idper = IIf(DBNull.Value.Equals(Reader("idper")), "", Reader("idper"))
            Cab_femision = IIf(DBNull.Value.Equals(Reader("femision")), "", Reader("femision"))
            Cab_fechavence = IIf(DBNull.Value.Equals(Reader("fechavence")), "", Reader("fechavence"))
            Cab_suma = IIf(DBNull.Value.Equals(Reader("suma")), "", Reader("suma"))
            Cab_descripcion = IIf(DBNull.Value.Equals(Reader("descripcion")), "", Reader("descripcion"))
            Cab_estadoaprobado = IIf(DBNull.Value.Equals(Reader("estadoaprobado")), "", Reader("estadoaprobado"))
            Cab_obra = IIf(DBNull.Value.Equals(Reader("obra")), "", Reader("obra"))
            Cab_rut = IIf(DBNull.Value.Equals(Reader("rut")), "", Reader("rut"))
        End If
        Reader.Close()
        Cierra_Coneccion()
    End Sub

    Private Function GrabarCabeza(ByVal oRegistro As DataRow) As Integer
        Dim r As Integer
        Dim sDatos() As String
        ' Fields 0, 1, 2, 4, 5 and 6 of the split are used below, and field 3 is not. A string
        ' with fewer than seven parts makes a later index throw inside the Try.
        sDatos = ObtieneDatosIdPer(oRegistro("idPer").ToString).Split("|")
        ' The option is a percentage turned into a fraction, for example 19 becomes 0.19. This
        ' runs before the Try, so a failure here reaches the caller without the message box.
        Dim Iva As Double = (Lee_Opciones("IVA") / 100)
        Try

            Abre_Coneccion(False)
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand("TORVEREX_FE_DocCabeza_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is counted in seconds, so a slow procedure call is allowed to run for
            ' a long time before timing out.
            cmd.CommandTimeout = 30000
            Dim o_idDTECabeza = New SqlClient.SqlParameter("@idDTECabeza", SqlDbType.BigInt)
            o_idDTECabeza.Value = 0
            cmd.Parameters.Add(o_idDTECabeza)
            Dim o_idCabeza = New SqlClient.SqlParameter("@idCabeza", SqlDbType.BigInt)
            o_idCabeza.Value = 0
            cmd.Parameters.Add(o_idCabeza)
            Dim o_TipoDTE = New SqlClient.SqlParameter("@TipoDTE", SqlDbType.Int)
            o_TipoDTE.Value = 33
            cmd.Parameters.Add(o_TipoDTE)
            ' The short date fits the parameter size of 10.
            Dim o_FchEmis = New SqlClient.SqlParameter("@FchEmis", SqlDbType.VarChar, 10)
            o_FchEmis.Value = DTPFechaDoc.Value.ToShortDateString
            cmd.Parameters.Add(o_FchEmis)
            Dim o_IndNoRebaja = New SqlClient.SqlParameter("@IndNoRebaja", SqlDbType.Int)
            o_IndNoRebaja.Value = 0
            cmd.Parameters.Add(o_IndNoRebaja)
            Dim o_TipoDespacho = New SqlClient.SqlParameter("@TipoDespacho", SqlDbType.Int)
            o_TipoDespacho.Value = DBNull.Value
            cmd.Parameters.Add(o_TipoDespacho)
            Dim o_IndTraslado = New SqlClient.SqlParameter("@IndTraslado", SqlDbType.Int)
            o_IndTraslado.Value = DBNull.Value
            cmd.Parameters.Add(o_IndTraslado)
            Dim o_IndServicio = New SqlClient.SqlParameter("@IndServicio", SqlDbType.Int)
            o_IndServicio.Value = DBNull.Value
            cmd.Parameters.Add(o_IndServicio)
            Dim o_MntBruto = New SqlClient.SqlParameter("@MntBruto", SqlDbType.Int)
            o_MntBruto.Value = DBNull.Value
            cmd.Parameters.Add(o_MntBruto)
            Dim o_Fmapago = New SqlClient.SqlParameter("@Fmapago", SqlDbType.Int)
            ' The numeric payment code is fixed at 2, while the formaPago text, which the click
            ' handler always sets to "Contado", goes into @TermPagoGlosa.
            o_Fmapago.Value = 2
            cmd.Parameters.Add(o_Fmapago)
            Dim o_MedioPago = New SqlClient.SqlParameter("@MedioPago", SqlDbType.VarChar, 2)
            o_MedioPago.Value = DBNull.Value
            cmd.Parameters.Add(o_MedioPago)
            Dim o_TermPagoGlosa = New SqlClient.SqlParameter("@TermPagoGlosa", SqlDbType.VarChar, 100)
            o_TermPagoGlosa.Value = oRegistro("formaPago").ToString
            cmd.Parameters.Add(o_TermPagoGlosa)
            Dim o_FchVenc = New SqlClient.SqlParameter("@FchVenc", SqlDbType.VarChar, 10)
            ' A due date earlier than the document date is replaced by the document date. An empty
            ' fechaVence makes CDate throw, which the catch shows and passes on.
            o_FchVenc.Value = IIf(CDate(oRegistro("fechaVence").ToString) < CDate(DTPFechaDoc.Value), DTPFechaDoc.Value.ToString, CStr(oRegistro("fechaVence").ToString))
            cmd.Parameters.Add(o_FchVenc)
            Dim o_sucursal = New SqlClient.SqlParameter("@sucursal", SqlDbType.VarChar, 20)
            o_sucursal.Value = DBNull.Value
            cmd.Parameters.Add(o_sucursal)
            Dim o_CdgSIISucur = New SqlClient.SqlParameter("@CdgSIISucur", SqlDbType.BigInt, 6)
            o_CdgSIISucur.Value = DBNull.Value
            cmd.Parameters.Add(o_CdgSIISucur)
            Dim o_DirOrigen = New SqlClient.SqlParameter("@DirOrigen", SqlDbType.VarChar, 60)
            o_DirOrigen.Value = DBNull.Value
            cmd.Parameters.Add(o_DirOrigen)
            Dim o_CmnaOrigen = New SqlClient.SqlParameter("@CmnaOrigen", SqlDbType.VarChar, 20)
            o_CmnaOrigen.Value = DBNull.Value
            cmd.Parameters.Add(o_CmnaOrigen)
            Dim o_CiudadOrigen = New SqlClient.SqlParameter("@CiudadOrigen", SqlDbType.VarChar, 20)
            o_CiudadOrigen.Value = DBNull.Value
            cmd.Parameters.Add(o_CiudadOrigen)
            Dim o_CdgVendedor = New SqlClient.SqlParameter("@CdgVendedor", SqlDbType.VarChar, 60)
            o_CdgVendedor.Value = VELTEVIK_UsuarioNombre
            cmd.Parameters.Add(o_CdgVendedor)
            Dim o_RUTRecep = New SqlClient.SqlParameter("@RUTRecep", SqlDbType.VarChar, 10)
            ' Fields 0 to 2 of the split fill @RUTRecep, @RznSocRecep and @GiroRecep; fields 4 to
            ' 6 fill @DirRecep, @CmnaRecep and @CiudadRecep.
            o_RUTRecep.Value = sDatos(0)
            cmd.Parameters.Add(o_RUTRecep)
            Dim o_CdgIntRecep = New SqlClient.SqlParameter("@CdgIntRecep", SqlDbType.BigInt)
            ' @CdgIntRecep is the header's idPer, which came from the idper column read by
            ' obtieneDatosCabecera.
            o_CdgIntRecep.Value = CInt(oRegistro("idPer").ToString)
            cmd.Parameters.Add(o_CdgIntRecep)
            Dim o_RznSocRecep = New SqlClient.SqlParameter("@RznSocRecep", SqlDbType.VarChar, 100)
            o_RznSocRecep.Value = sDatos(1)
            cmd.Parameters.Add(o_RznSocRecep)
            Dim o_GiroRecep = New SqlClient.SqlParameter("@GiroRecep", SqlDbType.VarChar, 40)
            o_GiroRecep.Value = sDatos(2)
            cmd.Parameters.Add(o_GiroRecep)
            ' The value is grid cell 17 of the first checked row of the group, or empty text when
            ' that cell was DBNull.
            Dim o_Contacto = New SqlClient.SqlParameter("@Contacto", SqlDbType.VarChar, 40)
            ' CONTACTO 
            o_Contacto.Value = oRegistro("Contacto").ToString
            cmd.Parameters.Add(o_Contacto)
            Dim o_CorreoRecep = New SqlClient.SqlParameter("@CorreoRecep", SqlDbType.VarChar, 80)
            o_CorreoRecep.Value = DBNull.Value
            cmd.Parameters.Add(o_CorreoRecep)
            Dim o_DirRecep = New SqlClient.SqlParameter("@DirRecep", SqlDbType.VarChar, 70)
            o_DirRecep.Value = sDatos(4)
            cmd.Parameters.Add(o_DirRecep)
            Dim o_CmnaRecep = New SqlClient.SqlParameter("@CmnaRecep", SqlDbType.VarChar, 20)
            o_CmnaRecep.Value = sDatos(5)
            cmd.Parameters.Add(o_CmnaRecep)
            Dim o_CiudadRecep = New SqlClient.SqlParameter("@CiudadRecep", SqlDbType.VarChar, 20)
            o_CiudadRecep.Value = sDatos(6)
            cmd.Parameters.Add(o_CiudadRecep)
            Dim o_RUTSolicita = New SqlClient.SqlParameter("@RUTSolicita", SqlDbType.VarChar, 10)
            o_RUTSolicita.Value = DBNull.Value
            cmd.Parameters.Add(o_RUTSolicita)
            Dim o_Patente = New SqlClient.SqlParameter("@Patente", SqlDbType.VarChar, 8)
            o_Patente.Value = DBNull.Value
            cmd.Parameters.Add(o_Patente)
            Dim o_RUTTrans = New SqlClient.SqlParameter("@RUTTrans", SqlDbType.VarChar, 10)
            o_RUTTrans.Value = DBNull.Value
            cmd.Parameters.Add(o_RUTTrans)
            Dim o_RUTChofer = New SqlClient.SqlParameter("@RUTChofer", SqlDbType.VarChar, 10)
            o_RUTChofer.Value = DBNull.Value
            cmd.Parameters.Add(o_RUTChofer)
            Dim o_NombreChofer = New SqlClient.SqlParameter("@NombreChofer", SqlDbType.VarChar, 30)
            o_NombreChofer.Value = DBNull.Value
            cmd.Parameters.Add(o_NombreChofer)
            Dim o_DirDest = New SqlClient.SqlParameter("@DirDest", SqlDbType.VarChar, 70)
            o_DirDest.Value = DBNull.Value
            cmd.Parameters.Add(o_DirDest)
            Dim o_CmnaDest = New SqlClient.SqlParameter("@CmnaDest", SqlDbType.VarChar, 20)
            o_CmnaDest.Value = DBNull.Value
            cmd.Parameters.Add(o_CmnaDest)
            Dim o_CiudadDest = New SqlClient.SqlParameter("@CiudadDest", SqlDbType.VarChar, 20)
            o_CiudadDest.Value = DBNull.Value
            cmd.Parameters.Add(o_CiudadDest)
            Dim o_MntNeto = New SqlClient.SqlParameter("@MntNeto", SqlDbType.BigInt)
            ' Net, IVA and total all come from montoValorizado, the sum of the guide's selected
            ' grid rows, not from the accumulated valorMonto.
            o_MntNeto.Value = (CDbl(oRegistro("montoValorizado").ToString))
            cmd.Parameters.Add(o_MntNeto)
            Dim o_MntExe = New SqlClient.SqlParameter("@MntExe", SqlDbType.BigInt)
            o_MntExe.Value = 0
            cmd.Parameters.Add(o_MntExe)
            Dim o_TasaIVA = New SqlClient.SqlParameter("@TasaIVA", SqlDbType.Decimal)
            ' @TasaIVA gets the raw percentage, such as 19, not the 0.19 fraction used for the
            ' amounts.
            o_TasaIVA.Value = CDbl(Lee_Opciones("IVA"))
            cmd.Parameters.Add(o_TasaIVA)
            Dim o_IVA = New SqlClient.SqlParameter("@IVA", SqlDbType.BigInt)
            ' Example: a montoValorizado of 1000 with IVA 19 gives 190 here and a total of 1190 in
            ' @MntTotal below.
            o_IVA.Value = CDbl(oRegistro("montoValorizado").ToString) * Iva
            cmd.Parameters.Add(o_IVA)
            Dim o_IVAProp = New SqlClient.SqlParameter("@IVAProp", SqlDbType.BigInt)
            o_IVAProp.Value = DBNull.Value
            cmd.Parameters.Add(o_IVAProp)
            Dim o_IVATerc = New SqlClient.SqlParameter("@IVATerc", SqlDbType.BigInt)
            o_IVATerc.Value = DBNull.Value
            cmd.Parameters.Add(o_IVATerc)
            Dim o_IVANoRet = New SqlClient.SqlParameter("@IVANoRet", SqlDbType.BigInt)
            o_IVANoRet.Value = DBNull.Value
            cmd.Parameters.Add(o_IVANoRet)
            Dim o_CredEC = New SqlClient.SqlParameter("@CredEC", SqlDbType.BigInt)
            o_CredEC.Value = DBNull.Value
            cmd.Parameters.Add(o_CredEC)
            Dim o_MntTotal = New SqlClient.SqlParameter("@MntTotal", SqlDbType.BigInt)
            o_MntTotal.Value = (CDbl(oRegistro("montoValorizado").ToString) + CDbl(oRegistro("montoValorizado").ToString) * Iva)
            cmd.Parameters.Add(o_MntTotal)
            Dim o_TpoMoneda2 = New SqlClient.SqlParameter("@TpoMoneda2", SqlDbType.VarChar, 15)
            o_TpoMoneda2.Value = oRegistro("moneda").ToString
            cmd.Parameters.Add(o_TpoMoneda2)
            Dim o_TpoCambio = New SqlClient.SqlParameter("@TpoCambio", SqlDbType.Money)
            ' valorCambio is the rate picked in the click handler: txtparidad for Chile, 1 for
            ' Peru.
            o_TpoCambio.Value = CDbl(oRegistro("valorCambio").ToString)
            cmd.Parameters.Add(o_TpoCambio)
            Dim o_EstadoDoc = New SqlClient.SqlParameter("@EstadoDoc", SqlDbType.VarChar, 20)
            o_EstadoDoc.Value = aEstadoDoc(1)
            cmd.Parameters.Add(o_EstadoDoc)
            Dim o_EstadoAprobado = New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            o_EstadoAprobado.Value = oRegistro("estadoAprobado").ToString
            cmd.Parameters.Add(o_EstadoAprobado)
            Dim o_cliente = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            o_cliente.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(o_cliente)
            Dim o_Empresa = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            o_Empresa.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(o_Empresa)
            Dim o_Obra = New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            o_Obra.Value = VELTEVIK_Obra
            cmd.Parameters.Add(o_Obra)
            Dim o_Suma = New SqlClient.SqlParameter("@suma", SqlDbType.Money)
            ' @suma gets the same montoValorizado amount as @MntNeto.
            o_Suma.Value = CDbl(oRegistro("montoValorizado").ToString)
            cmd.Parameters.Add(o_Suma)
            Dim o_Especifico = New SqlClient.SqlParameter("@especifico", SqlDbType.Money)
            o_Especifico.Value = 0
            cmd.Parameters.Add(o_Especifico)
            Dim o_ivaRet = New SqlClient.SqlParameter("@ivaret", SqlDbType.Money)
            o_ivaRet.Value = 0
            cmd.Parameters.Add(o_ivaRet)
            Dim o_Descripcion = New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            ' docRef is always empty from the click handler, so the description is the obraCab
            ' text followed by two spaces.
            o_Descripcion.Value = oRegistro("obraCab").ToString & "  " + oRegistro("docRef").ToString
            cmd.Parameters.Add(o_Descripcion)
            Dim o_ClaseDoc = New SqlClient.SqlParameter("@ClaseDoc", SqlDbType.VarChar, 20)
            o_ClaseDoc.Value = "Segun N.Venta"
            cmd.Parameters.Add(o_ClaseDoc)
            Dim o_IdDTECabezaAct = New SqlClient.SqlParameter("@IdDTECabezaAct", SqlDbType.BigInt)
            o_IdDTECabezaAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(o_IdDTECabezaAct)
            ' The procedure runs through ExecuteReader, but its result set is never read; only the
            ' output parameter is used.
            cmd.ExecuteReader()

            Cierra_Coneccion()
            ' When anything in the Try fails, the error is shown and passed on to the caller.
            r = o_IdDTECabezaAct.Value

        Catch ex As Exception
            MsgBox(ex.ToString)
            Throw
        Finally
            ' Closes the connection on both the success path and the failure path.
            Cierra_Coneccion()
        End Try
        ' On failure the Throw skips this return, so the caller never gets an id for a header that
        ' was not saved.
        Return r
    End Function
End Class
