' Loads one saved sales document into the form. Llena_Campos reads the header row from a stored
' procedure, keyed by TxtIdCabeza and the shared VELTEVIK_Cliente and VELTEVIK_Empresa values, and
' copies each column into a control with a fallback for DBNull. It then selects one of seven radio
' buttons from the document class and reformats the amounts for display. After releasing the
' shared Conn it chains to the other loaders, including Llena_Detalle, which fills DGVRecursos and
' can jump to the row matching KeyBuscar. Option Compare Text makes the ClaseDoc string
' comparisons below case-insensitive.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    Private Sub Llena_Campos()

        ' Val reads only leading digits, so blank or non-numeric text gives 0 and "12abc" gives
        ' 12. With 0, nothing is loaded and only contador is reset.
        If Not (Val(TxtIdCabeza.Text) = 0) Then

            Dim Comm As SqlCommand
            Dim Read As SqlDataReader = Nothing

            ' The connection is opened before the Try, so the Finally cleanup covers only failures
            ' that happen after it is open.
            Abre_Coneccion(False)
            Try

            Comm = New SqlCommand
            Comm.CommandText = "exec TORVEREX_Ventadoccabeza_editar @Cliente, @Empresa, @IdCabeza"
            Comm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' The id is passed as the raw text, not the number Val produced, so AddWithValue types
            ' this parameter as a string.
            Comm.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            Comm.Connection = Conn
            Read = Comm.ExecuteReader
            ' Only the first row returned is used. If there is no row, every control keeps
            ' whatever it showed before.
            If Read.Read Then
                ' IIf evaluates both branches, so each column is read twice. Text fields fall back
                ' to "" and numeric fields to "0", which keeps the IsNumeric checks further down
                ' true for missing amounts.
                ComboTipoDoc.Text = IIf(System.DBNull.Value.Equals(Read.Item("Tipodoc")), "", Read.Item("Tipodoc"))
                TxtObra.Text = IIf(System.DBNull.Value.Equals(Read.Item("Obra")), "", Read.Item("Obra"))
                TxtNroDoc.Text = IIf(System.DBNull.Value.Equals(Read.Item("NroDoc")), "0", Read.Item("NroDoc"))
                ' The fallback string is converted to a Date through late binding in the current
                ' culture. Because day and month are both 01, day-first and month-first cultures
                ' both give 1 January 1900.
                DTPFechaDoc.Value = IIf(System.DBNull.Value.Equals(Read.Item("FechaDoc")), "01/01/1900", Read.Item("FechaDoc"))
                TxtFEmision.Text = IIf(System.DBNull.Value.Equals(Read.Item("FEmision")), "", Read.Item("FEmision"))
                DTPFechaVence.Value = IIf(System.DBNull.Value.Equals(Read.Item("FechaVence")), "01/01/1900", Read.Item("FechaVence"))
                TxtTotalDoc.Text = IIf(System.DBNull.Value.Equals(Read.Item("TotalDoc")), "0", Read.Item("TotalDoc"))
                TxtSolicita.Text = IIf(System.DBNull.Value.Equals(Read.Item("Solicita")), "", Read.Item("Solicita"))
                TxtDescripcion.Text = IIf(System.DBNull.Value.Equals(Read.Item("Descripcion")), "", Read.Item("Descripcion"))
                TxtIdPer.Text = IIf(System.DBNull.Value.Equals(Read.Item("IdPer")), "0", Read.Item("IdPer"))
                TxtRut.Text = IIf(System.DBNull.Value.Equals(Read.Item("Rut")), "", Read.Item("Rut"))
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(Read.Item("Nombre")), "", Read.Item("Nombre"))
                TxtIdAtencion.Text = IIf(System.DBNull.Value.Equals(Read.Item("IdAtencion")), "0", Read.Item("IdAtencion"))
                TxtAtencion.Text = IIf(System.DBNull.Value.Equals(Read.Item("Atencion")), "", Read.Item("Atencion"))
                TxtSucursal.Text = IIf(System.DBNull.Value.Equals(Read.Item("Sucursal")), "0", Read.Item("Sucursal"))
                TxtNombreSucursal.Text = IIf(System.DBNull.Value.Equals(Read.Item("NombreSucursal")), "", Read.Item("NombreSucursal"))
                TxtFormaPago.Text = IIf(System.DBNull.Value.Equals(Read.Item("FormaPago")), "", Read.Item("FormaPago"))
                TxtMoneda.Text = IIf(System.DBNull.Value.Equals(Read.Item("Moneda")), "", Read.Item("Moneda"))
                TxtCambio.Text = IIf(System.DBNull.Value.Equals(Read.Item("Cambio")), "0", Read.Item("Cambio"))

                TxtEstadoDoc.Text = IIf(System.DBNull.Value.Equals(Read.Item("EstadoDoc")), "", Read.Item("EstadoDoc"))
                TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(Read.Item("EstadoAprobado")), "", Read.Item("EstadoAprobado"))

                TxtUbicDocto.Text = IIf(System.DBNull.Value.Equals(Read.Item("UbicDocto")), "", Read.Item("UbicDocto"))

                ' Each branch sets all seven buttons explicitly, so exactly one ends up checked
                ' when a class matches. When nothing matches, including a null ClaseDoc turned
                ' into "", the buttons keep their previous state.
                If IIf(System.DBNull.Value.Equals(Read.Item("ClaseDoc")), "", Read.Item("ClaseDoc")) = aClaseDoc(0) Then
                    RadioButton1.Checked = True
                    RadioButton2.Checked = False
                    RadioButton3.Checked = False
                    RadioButton4.Checked = False
                    RadioButton5.Checked = False
                    RadioButton6.Checked = False
                    RadioButton7.Checked = False

                ElseIf IIf(System.DBNull.Value.Equals(Read.Item("ClaseDoc")), "", Read.Item("ClaseDoc")) = aClaseDoc(1) Then
                    RadioButton1.Checked = False
                    RadioButton2.Checked = True
                    RadioButton3.Checked = False
                    RadioButton4.Checked = False
                    RadioButton5.Checked = False
                    RadioButton6.Checked = False
                    RadioButton7.Checked = False

                ElseIf IIf(System.DBNull.Value.Equals(Read.Item("ClaseDoc")), "", Read.Item("ClaseDoc")) = aClaseDoc(3) Then
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    RadioButton3.Checked = True
                    RadioButton4.Checked = False
                    RadioButton5.Checked = False
                    RadioButton6.Checked = False
                    RadioButton7.Checked = False

                ElseIf IIf(System.DBNull.Value.Equals(Read.Item("ClaseDoc")), "", Read.Item("ClaseDoc")) = aClaseDoc(2) Then
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    RadioButton3.Checked = False
                    RadioButton4.Checked = True
                    RadioButton5.Checked = False
                    RadioButton6.Checked = False
                    RadioButton7.Checked = False

                ElseIf IIf(System.DBNull.Value.Equals(Read.Item("ClaseDoc")), "", Read.Item("ClaseDoc")) = aClaseDoc(4) Then
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    RadioButton3.Checked = False
                    RadioButton4.Checked = False
                    RadioButton5.Checked = True
                    RadioButton6.Checked = False
                    RadioButton7.Checked = False
                ElseIf IIf(System.DBNull.Value.Equals(Read.Item("ClaseDoc")), "", Read.Item("ClaseDoc")) = aClaseDoc(5) Then
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    RadioButton3.Checked = False
                    RadioButton4.Checked = False
                    RadioButton5.Checked = False
                    RadioButton6.Checked = True
                    RadioButton7.Checked = False
                ElseIf IIf(System.DBNull.Value.Equals(Read.Item("ClaseDoc")), "", Read.Item("ClaseDoc")) = aClaseDoc(6) Then
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    RadioButton3.Checked = False
                    RadioButton4.Checked = False
                    RadioButton5.Checked = False
                    RadioButton6.Checked = False
                    RadioButton7.Checked = True
                End If

                '' Valores de lineas Encabezado ''
                TxtSuma.Text = IIf(System.DBNull.Value.Equals(Read.Item("Suma")), "0", Read.Item("Suma"))
                TxtNeto.Text = IIf(System.DBNull.Value.Equals(Read.Item("Neto")), "0", Read.Item("Neto"))
                TxtExento.Text = IIf(System.DBNull.Value.Equals(Read.Item("Exento")), "0", Read.Item("Exento"))
                TxtIva.Text = IIf(System.DBNull.Value.Equals(Read.Item("Iva")), "0", Read.Item("Iva"))
                TxtEspecifico.Text = IIf(System.DBNull.Value.Equals(Read.Item("Especifico")), "0", Read.Item("Especifico"))
                TxtIvaRet.Text = IIf(System.DBNull.Value.Equals(Read.Item("IvaRet")), "0", Read.Item("IvaRet"))
                TxtTotal.Text = IIf(System.DBNull.Value.Equals(Read.Item("Total")), "0", Read.Item("Total"))
                ' IdLibroCabeza is an identifier, not an amount, so it is not reformatted below
                ' and keeps its raw value.
                TxtIdLibroCabeza.Text = IIf(System.DBNull.Value.Equals(Read.Item("IdLibroCabeza")), "0", Read.Item("IdLibroCabeza"))

                '' Valores Comision Repuestos ''
                TxtNetoCom.Text = IIf(System.DBNull.Value.Equals(Read.Item("NetoCom")), "0", Read.Item("NetoCom"))
                TxtExentoCom.Text = IIf(System.DBNull.Value.Equals(Read.Item("ExentoCom")), "0", Read.Item("ExentoCom"))
                TxtIvaCom.Text = IIf(System.DBNull.Value.Equals(Read.Item("IvaCom")), "0", Read.Item("IvaCom"))

                ' Reformatting happens only after every field has been loaded. "N0" rounds to a
                ' whole number with the culture's group separators, so 1234567.6 becomes
                ' "1,234,568" in en-US. Text that is not numeric is left unchanged.
                If IsNumeric(TxtTotalDoc.Text) Then
                    TxtTotalDoc.Text = CDbl(TxtTotalDoc.Text).ToString("N0")
                End If

                If IsNumeric(TxtCambio.Text) Then
                    ' The exchange rate keeps two decimals instead of none, so 945.128 shows as
                    ' "945.13" in en-US.
                    TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N2")
                End If

                If IsNumeric(TxtSuma.Text) Then
                    TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N0")
                End If

                If IsNumeric(TxtNeto.Text) Then
                    TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N0")
                End If

                If IsNumeric(TxtExento.Text) Then
                    TxtExento.Text = CDbl(TxtExento.Text).ToString("N0")
                End If

                If IsNumeric(TxtIva.Text) Then
                    TxtIva.Text = CDbl(TxtIva.Text).ToString("N0")
                End If

                If IsNumeric(TxtEspecifico.Text) Then
                    TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N0")
                End If

                If IsNumeric(TxtIvaRet.Text) Then
                    TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N0")
                End If

                If IsNumeric(TxtTotal.Text) Then
                    TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N0")
                End If

                If IsNumeric(TxtNetoCom.Text) Then
                    TxtNetoCom.Text = CDbl(TxtNetoCom.Text).ToString("N0")
                End If

                If IsNumeric(TxtExentoCom.Text) Then
                    TxtExentoCom.Text = CDbl(TxtExentoCom.Text).ToString("N0")
                End If

                If IsNumeric(TxtIvaCom.Text) Then
                    TxtIvaCom.Text = CDbl(TxtIvaCom.Text).ToString("N0")
                End If
            End If

            Finally
                ' Read is still Nothing if ExecuteReader threw, which is why it was initialised to
                ' Nothing. The reader is closed before the connection is released.
                If Read IsNot Nothing Then Read.Close()
                Cierra_Coneccion()
            End Try

            ' These calls sit outside the Read.Read test, so they run even when the procedure
            ' returns no header row. They run after this connection is released, because each
            ' opens its own.
            Call Llena_ConvMoneda()
            Call Llena_DocCanc()
            Call Verifica_Totales()

            Call Llena_Detalle()
            Call Llena_Pagos()
        End If

        ' contador is reset on both paths, whether or not a document was loaded.
        contador = 0
    End Sub

    Private Sub Llena_Detalle()

        ' SqlDataAdapter.Fill leaves an already open connection open, so the Cierra_Coneccion call
        ' after Fill is what releases it.
        Abre_Coneccion(False)

        Dim DA_Detalle As SqlDataAdapter
        Dim DS_Detalle As BindingSource
        Dim DT_Detalle As DataTable

        ' The same three keys as the header query are used, so the rows shown belong to the
        ' document in TxtIdCabeza.
        DA_Detalle = New SqlDataAdapter("exec TORVEREX_Ventadocdetalle_buscar @Cliente, @Empresa, @IdCabeza", Conn)
        DA_Detalle.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DA_Detalle.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DA_Detalle.SelectCommand.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        DS_Detalle = New BindingSource
        DT_Detalle = New DataTable

        DA_Detalle.Fill(DT_Detalle)
        DS_Detalle.DataSource = DT_Detalle

        ' The grid is first bound to the DataTable itself, so it shows the rows without following
        ' the BindingSource's Position. The rebinding further down changes that.
        DGVRecursos.DataSource = DS_Detalle.DataSource
        Cierra_Coneccion()

        ' With no KeyBuscar, the method stops here, the grid stays on the plain table and no row
        ' is forced into view.
        If Me.KeyBuscar = Nothing Then Exit Sub

        Dim FilaEncontrada As Integer

        ' Find returns the index of the first row whose IdDetalle equals KeyBuscar, or -1 when
        ' there is none.
        FilaEncontrada = DS_Detalle.Find("IdDetalle", Me.KeyBuscar)

        DS_Detalle.Position = FilaEncontrada

        ' Binding the grid to the BindingSource makes its current row follow the Position just
        ' set.
        DGVRecursos.DataSource = DS_Detalle
        ' FirstDisplayedScrollingRowIndex rejects negative values, so the scroll is skipped when
        ' Find returned -1.
        If FilaEncontrada >= 0 Then
            DGVRecursos.FirstDisplayedScrollingRowIndex = FilaEncontrada
        End If
    End Sub

End Class
