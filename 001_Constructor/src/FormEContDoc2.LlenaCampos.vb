' Loads one accounting book header, chosen by the id in TxtIdLibroCabeza, into the form's
' controls, then loads its detail lines into the grid. Llena_Campos opens the shared connection
' Conn and runs the edit procedure for the current client and company. It copies each column into
' a control, substituting a default for nulls, then reformats the amounts as whole-number text and
' closes the reader and connection in Finally. After that it calls Chequea_Total, Llena_Detalle,
' Activa_Boton_Ref and Suma_TotalIva in that order. Llena_Detalle opens the connection again,
' binds the detail rows to DGVClases, and, when KeyBuscar is nonzero, moves to and scrolls to that
' detail row before recomputing sums.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    Private Sub Llena_Campos()
        ' Val returns 0 for empty text or text not starting with a digit, so in that case nothing
        ' is queried and the controls keep their values.
        If Val(TxtIdLibroCabeza.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim CmdDoc As New SqlCommand
        CmdDoc.CommandText = "exec TORVEREX_contlibrocabeza_editar @Cliente,@Empresa,@IdLibroCabeza"
        CmdDoc.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        CmdDoc.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        CmdDoc.Parameters.AddWithValue("@IdLibroCabeza", TxtIdLibroCabeza.Text)
        CmdDoc.Connection = Conn
        Dim DtReader As SqlDataReader = CmdDoc.ExecuteReader
        Try
        ' If the procedure returns no row, the controls keep their previous contents, but the
        ' calls after End Try still run.
        If DtReader.Read Then
            ' Nulls become "" for text fields and "0" for amount fields, so the CDbl calls below
            ' get a parseable string instead of an empty one.
            TxtNroCorr.Text = IIf(DBNull.Value.Equals(DtReader.Item("NroCorr")), "", DtReader("NroCorr"))
            ComboTipoDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("TipoDoc")), "", DtReader("TipoDoc"))
            TxtNroDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("NroDoc")), "0", DtReader("NroDoc"))
            ' A null date becomes the string "01/01/1900", which is converted to a Date when
            ' assigned to Value; it is within the DateTimePicker range.
            DTPFechaDoc.Value = IIf(DBNull.Value.Equals(DtReader.Item("FechaDoc")), "01/01/1900", DtReader("FechaDoc"))
            TxtTotalDoc.Text = IIf(DBNull.Value.Equals(DtReader.Item("TotalDoc")), "0", DtReader("TotalDoc"))
            DTPFechaVence.Value = IIf(DBNull.Value.Equals(DtReader.Item("FechaVence")), "01/01/1900", DtReader("FechaVence"))
            DTPFEmision.Value = IIf(DBNull.Value.Equals(DtReader.Item("FEmision")), "01/01/1900", DtReader("FEmision"))
            DTPFechaPago.Value = IIf(DBNull.Value.Equals(DtReader.Item("FechaPago")), "01/01/1900", DtReader("FechaPago"))
            TxtFormaPago.Text = IIf(DBNull.Value.Equals(DtReader.Item("FormaPago")), "0", DtReader("FormaPago"))
            TxtMes.Text = IIf(DBNull.Value.Equals(DtReader.Item("Mes")), "0", DtReader("Mes"))
            TxtAno.Text = IIf(DBNull.Value.Equals(DtReader.Item("Ano")), "0", DtReader("Ano"))
            TxtIdPer.Text = IIf(DBNull.Value.Equals(DtReader.Item("IdPer")), "0", DtReader("IdPer"))
            TxtRut.Text = IIf(DBNull.Value.Equals(DtReader.Item("Rut")), "", DtReader("Rut"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(DtReader.Item("Nombre")), "", DtReader("Nombre"))
            TxtDescripcion.Text = IIf(DBNull.Value.Equals(DtReader.Item("Descripcion")), "", DtReader("Descripcion"))
            TxtEstadoCont.Text = IIf(DBNull.Value.Equals(DtReader.Item("EstadoCont")), "", DtReader("EstadoCont"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(DtReader.Item("EstadoAprobado")), "", DtReader("EstadoAprobado"))
            TxtTipoDigitacion.Text = IIf(DBNull.Value.Equals(DtReader.Item("TipoDigitacion")), "", DtReader("TipoDigitacion"))
            TxtSuma.Text = IIf(DBNull.Value.Equals(DtReader.Item("Suma")), "0", DtReader("Suma"))
            TxtNeto.Text = IIf(DBNull.Value.Equals(DtReader.Item("Neto")), "0", DtReader("Neto"))
            TxtExento.Text = IIf(DBNull.Value.Equals(DtReader.Item("Exento")), "0", DtReader("Exento"))
            TxtIva.Text = IIf(DBNull.Value.Equals(DtReader.Item("Iva")), "0", DtReader("Iva"))
            TxtEspecifico.Text = IIf(DBNull.Value.Equals(DtReader.Item("Especifico")), "0", DtReader("Especifico"))
            TxtEspecificoRecu.Text = IIf(DBNull.Value.Equals(DtReader.Item("EspecificoRecu")), "0", DtReader("EspecificoRecu"))
            TxtIvaRet.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaRet")), "0", DtReader("IvaRet"))
            TxtTotal.Text = IIf(DBNull.Value.Equals(DtReader.Item("Total")), "0", DtReader("Total"))
            TxtIvaRecuperable.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaRecuperable")), "0", DtReader("IvaRecuperable"))
            TxtIvaUsoComun.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaUsoComun")), "0", DtReader("IvaUsoComun"))
            TxtIvaActivoFijo.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaActivoFijo")), "0", DtReader("IvaActivoFijo"))
            ComboMotivoNorecuperaIva.Text = IIf(DBNull.Value.Equals(DtReader.Item("MotivoNorecuperaIva")), "", DtReader("MotivoNorecuperaIva"))
            TxtCodMotivo.Text = IIf(DBNull.Value.Equals(DtReader.Item("CodMotivo")), "0", DtReader("CodMotivo"))
            txtIvaNRMonto.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaNRMonto")), "0", DtReader("IvaNRMonto"))
            TxtCredConstruc.Text = IIf(DBNull.Value.Equals(DtReader.Item("CredConstruc")), "0", DtReader("CredConstruc"))
            ComboConceptoEspecifico.Text = IIf(DBNull.Value.Equals(DtReader.Item("ConceptoEspecifico")), "0", DtReader("ConceptoEspecifico"))
            TxtPorcIvaRet.Text = IIf(DBNull.Value.Equals(DtReader.Item("PorcIvaRet")), "0", DtReader("PorcIvaRet"))
            ComboConceptoIvaRet.Text = IIf(DBNull.Value.Equals(DtReader.Item("ConceptoIvaRet")), "0", DtReader("ConceptoIvaRet"))
            TxtIdLibroRef.Text = IIf(DBNull.Value.Equals(DtReader.Item("IdLibroRef")), "0", DtReader("IdLibroRef"))
            TxtTipoRef.Text = IIf(DBNull.Value.Equals(DtReader.Item("TipoRef")), "", DtReader("TipoRef"))
            TxtNroRef.Text = IIf(DBNull.Value.Equals(DtReader.Item("NroRef")), "0", DtReader("NroRef"))
            ' A null Supermercado shows "No" rather than an empty combo.
            ComboSupermercado.Text = IIf(DBNull.Value.Equals(DtReader.Item("Supermercado")), "No", DtReader("Supermercado"))
            TxtNetoCom.Text = IIf(DBNull.Value.Equals(DtReader.Item("NetoCom")), "0", DtReader("NetoCom"))
            TxtExentoCom.Text = IIf(DBNull.Value.Equals(DtReader.Item("ExentoCom")), "0", DtReader("ExentoCom"))
            TxtIvaCom.Text = IIf(DBNull.Value.Equals(DtReader.Item("IvaCom")), "0", DtReader("IvaCom"))

            ' CDbl followed by "N0" keeps no decimals and adds group separators, e.g. 1234567.4
            ' shows as "1,234,567" in a culture using commas. These lines have no IsNumeric check,
            ' so a non-numeric value throws inside the Try, and Finally still closes the reader
            ' and connection.
            TxtTotalDoc.Text = CDbl(TxtTotalDoc.Text).ToString("N0")
            TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N0")
            TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N0")
            TxtExento.Text = CDbl(TxtExento.Text).ToString("N0")
            TxtIva.Text = CDbl(TxtIva.Text).ToString("N0")
            TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N0")
            TxtEspecificoRecu.Text = CDbl(TxtEspecificoRecu.Text).ToString("N0")
            TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N0")
            TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N0")
            TxtCredConstruc.Text = CDbl(TxtCredConstruc.Text).ToString("N0")
            ' The PorcIvaRet value also loses its decimals here, e.g. 19.4 shows as "19".
            TxtPorcIvaRet.Text = CDbl(TxtPorcIvaRet.Text).ToString("N0")
            TxtIvaActivoFijo.Text = CDbl(TxtIvaActivoFijo.Text).ToString("N0")
            TxtIvaRecuperable.Text = CDbl(TxtIvaRecuperable.Text).ToString("N0")
            TxtIvaUsoComun.Text = CDbl(TxtIvaUsoComun.Text).ToString("N0")
            txtIvaNRMonto.Text = CDbl(txtIvaNRMonto.Text).ToString("N0")
            ' These three amounts are guarded with IsNumeric, so a non-numeric value is left as it
            ' came instead of raising an error.
            If IsNumeric(TxtNetoCom.Text) Then TxtNetoCom.Text = CDbl(TxtNetoCom.Text).ToString("N0")
            If IsNumeric(TxtExentoCom.Text) Then TxtExentoCom.Text = CDbl(TxtExentoCom.Text).ToString("N0")
            If IsNumeric(TxtIvaCom.Text) Then TxtIvaCom.Text = CDbl(TxtIvaCom.Text).ToString("N0")

            ' Runs after ComboTipoDoc has been filled, so it receives the document type just
            ' loaded.
            SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        End If
        Finally
        ' The reader is closed before the connection, because an open reader keeps the connection
        ' busy.
        DtReader.Close()
        Cierra_Coneccion()
        End Try
        ' These run after the connection is closed and whether or not a row was found;
        ' Llena_Detalle opens its own connection.
        Chequea_Total()
        Llena_Detalle()
        Activa_Boton_Ref()
        Suma_TotalIva()
    End Sub
    Private Sub Llena_Detalle()

        Abre_Coneccion(False)
        ' Uses the same client, company and header id as the header query, so the grid shows the
        ' lines of the header just loaded.
        Dim Adp As New SqlDataAdapter("exec TORVEREX_contlibrodetalle_buscar @Cliente,@Empresa,@IdLibroCabeza,@Ano", Conn)
        Adp.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adp.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Adp.SelectCommand.Parameters.AddWithValue("@IdLibroCabeza", TxtIdLibroCabeza.Text)
        ' The year comes from VELTEVIK_Fecha, not from the document's Ano field.
        Adp.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        Dim Bs As New BindingSource
        Dim Dt As New DataTable
        Adp.Fill(Dt)
        Bs.DataSource = Dt
        ' The grid is first bound to the DataTable itself, not to the BindingSource.
        DGVClases.DataSource = Bs.DataSource      'esto llena el datagridview con el datatable relleno
        Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            ' Find returns -1 when no row has that IdLibroDetalle.
            Dim IndiceEncontrado As Integer = Bs.Find("IdLibroDetalle", KeyBuscar)
            Bs.Position = IndiceEncontrado
            ' Rebinding to the BindingSource lets the grid's current row follow Bs.Position.
            DGVClases.DataSource = Bs
            ' The check avoids scrolling to row -1, which the grid rejects with an exception.
            If IndiceEncontrado >= 0 Then
                DGVClases.FirstDisplayedScrollingRowIndex = IndiceEncontrado
            End If
        End If
        ' Recomputes sums from the freshly loaded rows; Chequea_Total therefore runs here and also
        ' once in Llena_Campos before the detail load.
        SumaIvas()
        Chequea_Total()
    End Sub
End Class
