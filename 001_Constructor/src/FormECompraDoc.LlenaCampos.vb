' Loads one purchase document (the one whose id is in TxtIdCabeza) into the form's controls, then
' loads its detail lines into DGVRecursos. Llena_Campos opens the shared connection Conn, reads
' one header row from a stored procedure, fills and formats the controls, runs four other form
' routines, closes the reader and connection, and only then calls Llena_Detalle. Llena_Detalle
' opens Conn again, fills a DataTable from a second procedure, binds it and, when KeyBuscar is
' set, moves to and scrolls to that row. Both queries are keyed by VELTEVIK_Cliente,
' VELTEVIK_Empresa and the same id text. Option Compare Text makes the ClaseDoc string tests
' ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows
Imports System.Drawing.Printing

Partial Public Class FormECompraDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any failure here or in Llena_Detalle ends in the Catch below, which closes what is open and
    ''' shows the full exception text.
    ''' </summary>
    Private Sub Llena_Campos()

        ' Val returns 0 for empty or non-numeric text, so "" or "abc" loads nothing, while "12abc"
        ' still reads as id 12.
        If Val(TxtIdCabeza.Text) = 0 Then Exit Sub

        ' Declared outside the Try so the Catch block can close it if a later step fails.
        Dim DatoReader As SqlDataReader = Nothing
        Try

            ' Each path must reach Cierra_Coneccion: the normal path does it before Llena_Detalle,
            ' and the Catch does it on error.
            Abre_Coneccion(False)
            Dim CmDato As New SqlCommand
            ' String.Format has no arguments here, so the text is used as is; values travel as
            ' named parameters of the procedure.
            CmDato.CommandText = _
            String.Format("exec TORVEREX_compdoccabeza_editar @Cliente, @Empresa, @IdCabeza")
            CmDato.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            CmDato.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' AddWithValue infers the parameter type from the value, so the id goes as the raw
            ' text of the box, not as a number.
            CmDato.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            CmDato.Connection = Conn
            DatoReader = CmDato.ExecuteReader()

            ' Only the first row is read. If there is none, the controls keep their previous
            ' values, but the routines after this block still run.
            If DatoReader.Read Then

                ' Each field follows the same pattern: a DBNull column becomes "" for text fields
                ' or "0" for numeric ones, otherwise the column value is converted to the
                ' control's type.
                ComboTipoDoc.Text = IIf(DBNull.Value.Equals(DatoReader("Tipodoc")) = True, "", DatoReader("Tipodoc"))
                TxtObra.Text = IIf(DBNull.Value.Equals(DatoReader("Obra")) = True, "", DatoReader("Obra"))
                TxtNroDoc.Text = IIf(DBNull.Value.Equals(DatoReader("NroDoc")) = True, "0", DatoReader("NroDoc"))
                ' The fallback date string is converted to Date implicitly; 01/01/1900 reads the
                ' same in day-first and month-first cultures.
                DTPFechaDoc.Value = IIf(DBNull.Value.Equals(DatoReader("FechaDoc")) = True, "01/01/1900", DatoReader("FechaDoc"))
                DTPFEmision.Value = IIf(DBNull.Value.Equals(DatoReader("FEmision")) = True, "01/01/1900", DatoReader("FEmision"))
                DTPFechaVence.Value = IIf(DBNull.Value.Equals(DatoReader("FechaVence")) = True, "01/01/1900", DatoReader("FechaVence"))
                TxtTotalDoc.Text = IIf(DBNull.Value.Equals(DatoReader("TotalDoc")) = True, "0", DatoReader("TotalDoc"))
                TxtSolicita.Text = IIf(DBNull.Value.Equals(DatoReader("Solicita")) = True, "", DatoReader("Solicita"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(DatoReader("Descripcion")) = True, "", DatoReader("Descripcion"))
                TxtIdPer.Text = IIf(DBNull.Value.Equals(DatoReader("IdPer")) = True, "0", DatoReader("IdPer"))
                TxtRut.Text = IIf(DBNull.Value.Equals(DatoReader("Rut")) = True, "", DatoReader("Rut"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(DatoReader("Nombre")) = True, "", DatoReader("Nombre"))
                TxtIdAtencion.Text = IIf(DBNull.Value.Equals(DatoReader("IdAtencion")) = True, "0", DatoReader("IdAtencion"))
                TxtAtencion.Text = IIf(DBNull.Value.Equals(DatoReader("Atencion")) = True, "", DatoReader("Atencion"))
                TxtSucursal.Text = IIf(DBNull.Value.Equals(DatoReader("Sucursal")) = True, "0", DatoReader("Sucursal"))
                TxtNombreSucursal.Text = IIf(DBNull.Value.Equals(DatoReader("NombreSucursal")) = True, "", DatoReader("NombreSucursal"))
                TxtFormaPago.Text = IIf(DBNull.Value.Equals(DatoReader("FormaPago")) = True, "", DatoReader("FormaPago"))
                TxtMoneda.Text = IIf(DBNull.Value.Equals(DatoReader("Moneda")) = True, "", DatoReader("Moneda"))
                TxtCambio.Text = IIf(DBNull.Value.Equals(DatoReader("Cambio")) = True, "0", DatoReader("Cambio"))
                TxtCambioAMonedaEmp.Text = IIf(DBNull.Value.Equals(DatoReader("CambioAMonedaEmp")) = True, "0", DatoReader("CambioAMonedaEmp"))
                TxtEstadoDoc.Text = IIf(DBNull.Value.Equals(DatoReader("EstadoDoc")) = True, "", DatoReader("EstadoDoc"))
                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(DatoReader("EstadoAprobado")) = True, "", DatoReader("EstadoAprobado"))
                TxtUbicDocto.Text = IIf(DBNull.Value.Equals(DatoReader("UbicDocto")) = True, "", DatoReader("UbicDocto"))
                ' ClaseDoc picks one of seven radio buttons by its position in aClaseDoc, and each
                ' branch sets all seven so exactly one ends checked. If nothing matches, including
                ' a DBNull that became "", no button is changed.
                If IIf(DBNull.Value.Equals(DatoReader("ClaseDoc")) = True, "", DatoReader("ClaseDoc")) = aClaseDoc(0) Then
                    RadioButtonOC.Checked = True
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf IIf(DBNull.Value.Equals(DatoReader("ClaseDoc")) = True, "", DatoReader("ClaseDoc")) = aClaseDoc(1) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = True
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf IIf(DBNull.Value.Equals(DatoReader("ClaseDoc")) = True, "", DatoReader("ClaseDoc")) = aClaseDoc(3) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = True
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf IIf(DBNull.Value.Equals(DatoReader("ClaseDoc")) = True, "", DatoReader("ClaseDoc")) = aClaseDoc(2) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = True
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf IIf(DBNull.Value.Equals(DatoReader("ClaseDoc")) = True, "", DatoReader("ClaseDoc")) = aClaseDoc(4) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = True
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = False
                ElseIf IIf(DBNull.Value.Equals(DatoReader("ClaseDoc")) = True, "", DatoReader("ClaseDoc")) = aClaseDoc(5) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = True
                    RadioButtonMaq.Checked = False

                ElseIf IIf(DBNull.Value.Equals(DatoReader("ClaseDoc")) = True, "", DatoReader("ClaseDoc")) = aClaseDoc(6) Then
                    RadioButtonOC.Checked = False
                    RadioButtonGD.Checked = False
                    RadioButtonCPU.Checked = False
                    RadioButtonEP.Checked = False
                    RadioButtonAEP.Checked = False
                    RadioButtonREP.Checked = False
                    RadioButtonMaq.Checked = True

                End If
                ' Amount fields get "0" on DBNull so the N2 formatting below still yields "0.00".
                TxtSuma.Text = IIf(DBNull.Value.Equals(DatoReader("Suma")) = True, "0", DatoReader("Suma"))
                TxtNeto.Text = IIf(DBNull.Value.Equals(DatoReader("Neto")) = True, "0", DatoReader("Neto"))
                TxtExento.Text = IIf(DBNull.Value.Equals(DatoReader("Exento")) = True, "0", DatoReader("Exento"))
                TxtIva.Text = IIf(DBNull.Value.Equals(DatoReader("Iva")) = True, "0", DatoReader("Iva"))
                TxtEspecifico.Text = IIf(DBNull.Value.Equals(DatoReader("Especifico")) = True, "0", DatoReader("Especifico"))
                TxtIvaRet.Text = IIf(DBNull.Value.Equals(DatoReader("IvaRet")) = True, "0", DatoReader("IvaRet"))
                TxtIvaCredito.Text = IIf(DBNull.Value.Equals(DatoReader("IvaCredito")) = True, "0", DatoReader("IvaCredito"))
                TxtTotal.Text = IIf(DBNull.Value.Equals(DatoReader("Total")) = True, "0", DatoReader("Total"))
                TxtIdLibroCabeza.Text = IIf(DBNull.Value.Equals(DatoReader("IdLibroCabeza")) = True, "0", DatoReader("IdLibroCabeza"))

                ComboTipoRef.Text = IIf(DBNull.Value.Equals(DatoReader("TipoRef")) = True, "", DatoReader("TipoRef"))
                TxtNroRef.Text = IIf(DBNull.Value.Equals(DatoReader("NroRef")) = True, "0", DatoReader("NroRef"))
                TxtIdRef.Text = IIf(DBNull.Value.Equals(DatoReader("IdRef")) = True, "0", DatoReader("IdRef"))
                TxtEstadoDTE.Text = IIf(DBNull.Value.Equals(DatoReader("EstadoDTE")) = True, "", DatoReader("EstadoDTE"))
                ' This fallback is the number 0, not "0", and becomes the text "0" when assigned
                ' to Text.
                TxtIdDTECabeza.Text = IIf(DBNull.Value.Equals(DatoReader("IdDTECabeza")) = True, 0, DatoReader("IdDTECabeza"))
                ' The contact address goes to the form field xEMail, not to a control.
                xEMail = IIf(DBNull.Value.Equals(DatoReader("CorreoContacto")) = True, "", DatoReader("CorreoContacto"))

                ' Month and year fall back to "" rather than "0", so the formatting block below
                ' does not touch them.
                TxtMes.Text = IIf(DBNull.Value.Equals(DatoReader("mes")) = True, "", DatoReader("mes"))
                TxtAno.Text = IIf(DBNull.Value.Equals(DatoReader("ano")) = True, "", DatoReader("ano"))

                ' IsNumeric guards CDbl against text that would throw. Under a culture using comma
                ' grouping and a dot decimal, 1234.5 becomes "1,234.50".
                If IsNumeric(TxtTotalDoc.Text) Then TxtTotalDoc.Text = CDbl(TxtTotalDoc.Text).ToString("N2")
                If IsNumeric(TxtSuma.Text) Then TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N2")
                If IsNumeric(TxtNeto.Text) Then TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N2")
                If IsNumeric(TxtExento.Text) Then TxtExento.Text = CDbl(TxtExento.Text).ToString("N2")
                If IsNumeric(TxtIva.Text) Then TxtIva.Text = CDbl(TxtIva.Text).ToString("N2")
                If IsNumeric(TxtEspecifico.Text) Then TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N2")
                If IsNumeric(TxtIvaRet.Text) Then TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N2")
                If IsNumeric(TxtIvaCredito.Text) Then TxtIvaCredito.Text = CDbl(TxtIvaCredito.Text).ToString("N2")
                If IsNumeric(TxtTotal.Text) Then TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
                ' Exchange rates keep ten decimals, so 0.5 shows as "0.5000000000".
                If IsNumeric(TxtCambio.Text) Then TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N10")
                If IsNumeric(TxtCambioAMonedaEmp.Text) Then TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")

            End If

            ' These four run after the fields are filled, before the reader is closed, and run
            ' even when no header row was found.
            Llena_ConvMoneda()
            Llena_DocCanc()
            Verifica_Totales()
            Verifica_Centralizacion_NCr()

            ' The reader is closed before the connection it uses.
            DatoReader.Close()

            ' Llena_Detalle, called next, opens its own connection.
            Cierra_Coneccion()

            '----buscar recursos------------------------------------------
            Llena_Detalle()

        Catch ex As Exception

            ' The reader may be Nothing if the failure came before ExecuteReader, or already
            ' closed if the failure came from Llena_Detalle.
            If DatoReader IsNot Nothing AndAlso Not DatoReader.IsClosed Then DatoReader.Close()
            Cierra_Coneccion()
            ' ex.ToString shows the type, message and stack trace, not just the message.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Fills DGVRecursos with the detail lines of the same document, then selects and scrolls to
    ''' the row whose IdDetalle equals KeyBuscar.
    ''' </summary>
    Private Sub Llena_Detalle()

        Abre_Coneccion(False)
        ' The adapter uses Conn as opened by Abre_Coneccion just above.
        Dim DgvAdapter As New SqlDataAdapter("exec TORVEREX_compdocdetalle_buscar @Cliente, @Empresa, @IdCabeza", Conn)
        DgvAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DgvAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DgvAdapter.SelectCommand.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        Dim BindSource As New BindingSource
        Dim TablaDetalle As New DataTable
        Try
            ' On a failed Fill, the connection is closed before the exception goes up to
            ' Llena_Campos's Catch. Throw keeps the original stack trace.
            DgvAdapter.Fill(TablaDetalle)
        Catch
            Cierra_Coneccion()
            Throw
        End Try
        BindSource.DataSource = TablaDetalle
        ' The grid is bound first to the DataTable itself; it is rebound to the BindingSource only
        ' when a row must be selected.
        DGVRecursos.DataSource = BindSource.DataSource
        Cierra_Coneccion()

        ' A KeyBuscar equal to its type's default value (Nothing) skips the search, so no row is
        ' preselected.
        If KeyBuscar <> Nothing Then

            Dim indice As Integer

            ' Find returns the index of the first row whose IdDetalle matches, or -1 if none does.
            indice = BindSource.Find("IdDetalle", KeyBuscar)
            BindSource.Position = indice

            ' The grid is bound to the BindingSource so that its current row follows the Position
            ' set above.
            DGVRecursos.DataSource = BindSource

            ' A row index of -1 would not be a valid scroll target, so scrolling happens only on a
            ' match; an index of 4 makes row 4 the top visible row.
            If indice >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = indice
            End If

        End If

    End Sub

End Class
