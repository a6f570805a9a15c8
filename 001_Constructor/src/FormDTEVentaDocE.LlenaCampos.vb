' Loads one stored document header into this form, chosen by the client and company globals plus
' the id typed in TxtIdDTECabeza, and copies each column into its control. Null columns become ""
' for text, "0" for amounts and ids, 0 for combo values and "01/01/1900" for dates. After the
' header, the shared connection is closed and Llena_Detalle, Llena_Referencia and Llena_Pagos fill
' the rest. Option Compare Text makes string comparisons case-insensitive, including the "Anulado"
' check at the end.
Option Compare Text

Partial Public Class FormDTEVentaDocE
    Inherits Form

    ''' <summary>
    ''' TxtIdDTECabeza must already hold the header id. Conn is the shared connection that
    ''' Abre_Coneccion opens and Cierra_Coneccion closes.
    ''' </summary>
    Private Sub Llena_Campos()
        Call Abre_Coneccion(False)
        Dim Tabla As SqlClient.SqlCommand = New SqlClient.SqlCommand
        ' String.Format has no arguments here, so the text passes through unchanged. The values go
        ' in as named parameters, and the id is sent as the raw textbox text.
        Tabla.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza")
        Tabla.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Tabla.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Tabla.Parameters.AddWithValue("@IdDTECabeza", TxtIdDTECabeza.Text)
        Tabla.Connection = Conn
        Dim DR As SqlClient.SqlDataReader
        DR = Tabla.ExecuteReader
        ' If no row comes back, every control keeps its earlier value, but Verifica_Totales, the
        ' three follow-up loads and the label logic below still run.
        If DR.Read Then
            ' IIf evaluates both branches before choosing, so each column is read twice. The
            ' DBNull test only picks the fallback value.
            ComboTipoDoc.Text = IIf(System.DBNull.Value.Equals(DR.Item("Nombre")), "", DR.Item("Nombre"))
            TxtObra.Text = IIf(System.DBNull.Value.Equals(DR.Item("Obra")), "", DR.Item("Obra"))
            TxtNroDoc.Text = IIf(System.DBNull.Value.Equals(DR.Item("Folio")), "0", DR.Item("Folio"))
            ' A null date falls back to the string "01/01/1900". Visual Basic's implicit
            ' conversion turns it into a Date, and that conversion follows the current culture.
            DTPFechaDoc.Value = IIf(System.DBNull.Value.Equals(DR.Item("FchEmis")), "01/01/1900", DR.Item("FchEmis"))
            DTPFechaVence.Value = IIf(System.DBNull.Value.Equals(DR.Item("FchVenc")), "01/01/1900", DR.Item("FchVenc"))
            ' ComboTipoDoc.SelectedValue is read right after its Text was set, so the branch
            ' depends on the combo matching the name to one of its items. Types 110, 111 and 112
            ' take the payment form from FmaPagExp and every other type takes it from FmaPago. For
            ' example, a selected value of 111 with a null FmaPagExp sets the combo to 0.
            If Val(ComboTipoDoc.SelectedValue) = 110 Or Val(ComboTipoDoc.SelectedValue) = 111 Or Val(ComboTipoDoc.SelectedValue) = 112 Then
                ComboFmapago.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("FmaPagExp")), 0, DR.Item("FmaPagExp"))
            Else
                ComboFmapago.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("FmaPago")), 0, DR.Item("FmaPago"))
            End If

            ' Ids, counts and amounts default to "0" so the later Val and IsNumeric checks read
            ' them as zero. Names and addresses default to "".
            TxtIdPer.Text = IIf(System.DBNull.Value.Equals(DR.Item("CdgIntRecep")), "0", DR.Item("CdgIntRecep"))
            TxtRut.Text = IIf(System.DBNull.Value.Equals(DR.Item("RutRecep")), "", DR.Item("RutRecep"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(DR.Item("RznSocRecep")), "", DR.Item("RznSocRecep"))
            txtgiro.Text = IIf(System.DBNull.Value.Equals(DR.Item("GiroRecep")), "", DR.Item("GiroRecep"))
            txtcontacto.Text = IIf(System.DBNull.Value.Equals(DR.Item("Contacto")), "", DR.Item("Contacto"))
            correocontacto.Text = IIf(System.DBNull.Value.Equals(DR.Item("CorreoRecep")), "", DR.Item("CorreoRecep"))
            txtdireccion.Text = IIf(System.DBNull.Value.Equals(DR.Item("DirRecep")), "", DR.Item("DirRecep"))
            txtcomuna.Text = IIf(System.DBNull.Value.Equals(DR.Item("CmnaRecep")), "", DR.Item("CmnaRecep"))
            txtciudad.Text = IIf(System.DBNull.Value.Equals(DR.Item("CiudadRecep")), "", DR.Item("CiudadRecep"))
            txtdirecciondestino.Text = IIf(System.DBNull.Value.Equals(DR.Item("DirDest")), "", DR.Item("DirDest"))
            txtcomunadestino.Text = IIf(System.DBNull.Value.Equals(DR.Item("CmnaDest")), "", DR.Item("CmnaDest"))
            txtciudaddestino.Text = IIf(System.DBNull.Value.Equals(DR.Item("CiudadDest")), "", DR.Item("CiudadDest"))
            txtNomTrans.Text = IIf(System.DBNull.Value.Equals(DR.Item("NombreChofer")), "", DR.Item("NombreChofer"))
            txtPatenteTranp.Text = IIf(System.DBNull.Value.Equals(DR.Item("Patente")), "", DR.Item("Patente"))
            txtRutTransp.Text = IIf(System.DBNull.Value.Equals(DR.Item("RutTrans")), "", DR.Item("RutTrans"))
            TxtNroNV.Text = IIf(System.DBNull.Value.Equals(DR.Item("NroNotaVenta")), "0", DR.Item("NroNotaVenta"))
            txtrutsolicita.Text = IIf(System.DBNull.Value.Equals(DR.Item("RutSolicita")), "", DR.Item("RutSolicita"))
            TxtFormaPago.Text = IIf(System.DBNull.Value.Equals(DR.Item("TermPagoglosa")), "", DR.Item("TermPagoglosa"))
            TxtDescripcion.Text = IIf(System.DBNull.Value.Equals(DR.Item("Descripcion")), "", DR.Item("Descripcion"))
            TxtMoneda.Text = IIf(System.DBNull.Value.Equals(DR.Item("TpoMoneda2")), "", DR.Item("TpoMoneda2"))
            TxtCambio.Text = IIf(System.DBNull.Value.Equals(DR.Item("TpoCambio")), "0", DR.Item("TpoCambio"))
            ComboTipoTraslado.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("indTraslado")), 0, DR.Item("indTraslado"))

            txtdirecciondestino.Text = IIf(System.DBNull.Value.Equals(DR.Item("DirDest")), "", DR.Item("DirDest"))
            txtcomunadestino.Text = IIf(System.DBNull.Value.Equals(DR.Item("Cmnadest")), "", DR.Item("Cmnadest"))
            txtciudaddestino.Text = IIf(System.DBNull.Value.Equals(DR.Item("CiudadDest")), "", DR.Item("CiudadDest"))
            ' Tipo despacho is applied only when it is above zero. A null or 0 column leaves
            ' ComboTipoDespacho on whatever it already showed. A value of 2 selects item 2.
            If Val(IIf(System.DBNull.Value.Equals(DR.Item("tipodespacho")), 0, DR.Item("tipodespacho"))) > 0 Then
                ComboTipoDespacho.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("tipodespacho")), 0, DR.Item("tipodespacho"))
            End If

            txtTipoNV.Text = IIf(System.DBNull.Value.Equals(DR.Item("TipoNV")), "", DR.Item("TipoNV"))
            TxtNombreSucursal.Text = IIf(System.DBNull.Value.Equals(DR.Item("Sucursal")), "", DR.Item("Sucursal"))
            TxtSucursal.Text = IIf(System.DBNull.Value.Equals(DR.Item("CdgSIISucur")), "", DR.Item("CdgSIISucur"))
            TxtEstadoAprobado.Text = IIf(System.DBNull.Value.Equals(DR.Item("EstadoAprobado")), "", DR.Item("EstadoAprobado"))
            TxtEstadoDTE.Text = IIf(System.DBNull.Value.Equals(DR.Item("EstadoSII")), "", DR.Item("EstadoSII"))
            ' lblanula temporarily holds the raw document status. It is tested and then cleared or
            ' shown at the end of the method.
            lblanula.Text = IIf(System.DBNull.Value.Equals(DR.Item("EstadoDoc")), "", DR.Item("EstadoDoc"))
            TxtSuma.Text = IIf(System.DBNull.Value.Equals(DR.Item("Suma")), "0", DR.Item("Suma"))
            TxtNeto.Text = IIf(System.DBNull.Value.Equals(DR.Item("MntNeto")), "0", DR.Item("MntNeto"))
            TxtExento.Text = IIf(System.DBNull.Value.Equals(DR.Item("MntExe")), "0", DR.Item("MntExe"))
            TxtIva.Text = IIf(System.DBNull.Value.Equals(DR.Item("Iva")), "0", DR.Item("Iva"))
            TxtEspecifico.Text = IIf(System.DBNull.Value.Equals(DR.Item("Especifico")), "0", DR.Item("Especifico"))
            TxtIvaRet.Text = IIf(System.DBNull.Value.Equals(DR.Item("IvaRet")), "0", DR.Item("IvaRet"))
            txtcredconst.Text = IIf(System.DBNull.Value.Equals(DR.Item("CredEC")), "0", DR.Item("CredEC"))
            TxtTotal.Text = IIf(System.DBNull.Value.Equals(DR.Item("MntTotal")), "0", DR.Item("MntTotal"))
            TxtIdLibroCabeza.Text = IIf(System.DBNull.Value.Equals(DR.Item("IdLibroCabeza")), "0", DR.Item("IdLibroCabeza"))
            TxtIdCabeza.Text = IIf(System.DBNull.Value.Equals(DR.Item("IdCabeza")), "0", DR.Item("IdCabeza"))
            TxtClaseDoc.Text = IIf(System.DBNull.Value.Equals(DR.Item("ClaseDoc")), "", DR.Item("ClaseDoc"))
            ' The document class is also copied into the global VELTEVIK_LlaveActual9, so other
            ' code reading that variable sees the class of the loaded document.
            VELTEVIK_LlaveActual9 = TxtClaseDoc.Text
            txtnumid.Text = IIf(System.DBNull.Value.Equals(DR.Item("numid")), "", DR.Item("numid"))

            ' The country, sale clause, transport and port combos get their codes as
            ' SelectedValue, with a null code becoming 0.
            cbpaisreceptor.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("CodPaisRecep")), 0, DR.Item("CodPaisRecep"))
            cbpaisdestino.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("CodPaisDestin")), 0, DR.Item("CodPaisDestin"))
            cbclauventa.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("CodClauVenta")), 0, DR.Item("CodClauVenta"))
            txttotclauventa.Text = IIf(System.DBNull.Value.Equals(DR.Item("TotClauVenta")), "0", DR.Item("TotClauVenta"))
            cbviatransporte.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("CodViaTransp")), 0, DR.Item("CodViaTransp"))
            txtrutciatrans.Text = IIf(System.DBNull.Value.Equals(DR.Item("RUTCiaTransp")), "", DR.Item("RUTCiaTransp"))
            txtrznciatrans.Text = IIf(System.DBNull.Value.Equals(DR.Item("NombreTransp")), "", DR.Item("NombreTransp"))
            cbptoembarque.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("CodPtoEmbarque")), 0, DR.Item("CodPtoEmbarque"))
            cbptodesembarque.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("CodPtoDesemb")), 0, DR.Item("CodPtoDesemb"))
            txtpesobruto.Text = IIf(System.DBNull.Value.Equals(DR.Item("PesoBruto")), "0", DR.Item("PesoBruto"))
            txtcantbulto.Text = IIf(System.DBNull.Value.Equals(DR.Item("TotBultos")), "0", DR.Item("TotBultos"))
            cboObraSucursal.Text = IIf(System.DBNull.Value.Equals(DR.Item("ObraSucursal")), "", DR.Item("ObraSucursal"))
            comboindserv.SelectedValue = IIf(System.DBNull.Value.Equals(DR.Item("IndServicio")), 0, DR.Item("IndServicio"))
            ' Numeric texts are reformatted after loading. N2 keeps two decimals and N0 rounds to
            ' a whole number, both with group separators from the current culture. For example,
            ' TpoCambio 950.5 becomes "950.50" and MntTotal 1190000 becomes "1,190,000" under
            ' comma grouping. Text that is not numeric stays as it is.
            If IsNumeric(TxtCambio.Text) = True Then TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N2")
            If IsNumeric(TxtSuma.Text) = True Then TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N0")
            If IsNumeric(TxtNeto.Text) = True Then TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N0")
            If IsNumeric(TxtExento.Text) = True Then TxtExento.Text = CDbl(TxtExento.Text).ToString("N0")
            If IsNumeric(TxtIva.Text) = True Then TxtIva.Text = CDbl(TxtIva.Text).ToString("N0")
            If IsNumeric(txtcredconst.Text) = True Then txtcredconst.Text = CDbl(txtcredconst.Text).ToString("N0")
            If IsNumeric(TxtEspecifico.Text) = True Then TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N0")
            If IsNumeric(TxtIvaRet.Text) = True Then TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N0")
            If IsNumeric(TxtTotal.Text) = True Then TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N0")
            If IsNumeric(txtpesobruto.Text) = True Then txtpesobruto.Text = CDbl(txtpesobruto.Text).ToString("N2")
            If IsNumeric(txttotclauventa.Text) = True Then txttotclauventa.Text = CDbl(txttotclauventa.Text).ToString("N2")
        End If
        ' Verifica_Totales runs while the reader is still open, after the header values are in the
        ' controls, whether or not a row was found.
        Verifica_Totales()
        ' The reader is closed and the connection released before the detail, reference and
        ' payment loads, which run in this order.
        DR.Close()
        Call Cierra_Coneccion()
        Call Llena_Detalle()
        Call Llena_Referencia()
        Call Llena_Pagos()
        ' Val returns 0 for "0", empty or non-numeric text, so any of those marks the document as
        ' having no accounting entry.
        If Val(TxtIdLibroCabeza.Text) = 0 Then
            LblCont.Text = "Documento sin Contabilización"
        Else
            LblCont.Text = ""
        End If
        ' Because of Option Compare Text, "anulado" in any letter case also matches. An annulled
        ' document shows the label and disables btnanularg. Any other status is cleared and
        ' hidden, and btnanularg is left in whatever state it already had.
        If lblanula.Text = "Anulado" Then
            lblanula.Visible = True
            btnanularg.Enabled = False
        Else
            lblanula.Text = String.Empty
            lblanula.Visible = False
        End If
    End Sub

End Class
