' Loads one detail line of an electronic sales document and its header from SQL Server stored
' procedures into this form's controls, locks controls by document type, and checks input before
' saving. Llena_Cabeza fills shared fields such as wtipodoc, wcambio and widlibrocabeza, and for
' types 56 and 61 the reference fields. Llena_Campos reads the detail row chosen by TxtIdDetalle,
' formats its numbers and calls Calcula. Every query opens the shared Conn with Abre_Coneccion and
' closes its reader before Cierra_Coneccion. Option Compare Text makes string tests such as
' "CFACE-75" or the currency match case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormDTEVentaDocEEditM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only disables controls and never re-enables them, so a type not listed here leaves the
    ''' controls as they already are. Types "34" and "CFACE-75" force the line to exempt and lock
    ''' every tax control, "46" locks the exempt choice, and "52" also locks both discount boxes.
    ''' </summary>
    Private Sub INICIA_SEGUNDOC(ByVal TipoDoc As String)
        If TipoDoc = "34" Or TipoDoc = "CFACE-75" Then
            ComboLineaExenta.Enabled = False
            ComboLineaExenta.Text = "Si"
            ComboImpuesto.Enabled = False
            cmbEspecifico2.Enabled = False
            txtvalImp.Enabled = False
        ElseIf TipoDoc = "46" Then
            ComboLineaExenta.Enabled = False
        ElseIf TipoDoc = "52" Then
            ComboLineaExenta.Enabled = False
            txtdescvalor.Enabled = False
            TxtDescDet.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' If the procedure returns no row, the controls keep their earlier text, but the connection is
    ''' still closed and the tax check boxes and Calcula are still handled below.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim oCmdP As New SqlClient.SqlCommand
        oCmdP.CommandText = String.Format("exec TORVEREX_FEVentadocdetalle_editar @IdDetalle, @ClaseDoc")
        oCmdP.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
        ' A Nothing wclasedoc is sent as an empty string so the parameter always carries a value.
        oCmdP.Parameters.AddWithValue("@ClaseDoc", If(wclasedoc, ""))
        oCmdP.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = oCmdP.ExecuteReader()
        If dr.Read Then
            ' A DBNull column becomes "" for text boxes and 0 for combo SelectedValue, so later
            ' numeric checks see blank text rather than an exception.
            TxtIdRec.Text = IIf(System.DBNull.Value.Equals(dr("vlrcodigo")), "", dr("vlrcodigo"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(dr("NmbItem")), "", dr("NmbItem"))
            TxtUnidad.Text = IIf(System.DBNull.Value.Equals(dr("unmditem")), "", dr("unmditem"))
            TxtCantidad.Text = IIf(System.DBNull.Value.Equals(dr("qtyitem")), "", dr("qtyitem"))
            TxtPrecioMoneda.Text = IIf(System.DBNull.Value.Equals(dr("PrcOtrMon")), "", dr("PrcOtrMon"))
            TxtPrecio.Text = IIf(System.DBNull.Value.Equals(dr("prcitem")), "", dr("prcitem"))
            TxtDescDet.Text = IIf(System.DBNull.Value.Equals(dr("DescuentoPct")), "", dr("DescuentoPct"))
            txtdescvalor.Text = IIf(System.DBNull.Value.Equals(dr("DescuentoMonto")), "", dr("DescuentoMonto"))
            TxtSubTot.Text = IIf(System.DBNull.Value.Equals(dr("SubTot")), "", dr("SubTot"))
            TxtNotas.Text = IIf(System.DBNull.Value.Equals(dr("Dscitem")), "", dr("Dscitem"))
            ComboImpuesto.SelectedValue = IIf(System.DBNull.Value.Equals(dr("CodImpAdic")), 0, dr("CodImpAdic"))
            ComboAnticipoPe.SelectedValue = IIf(System.DBNull.Value.Equals(dr("EsAnticipo")), 0, dr("EsAnticipo"))
            ComboBienServ.SelectedValue = IIf(System.DBNull.Value.Equals(dr("BienServicio")), 0, dr("BienServicio"))
            ComboTipo.SelectedValue = IIf(System.DBNull.Value.Equals(dr("tipoBienServicio")), 0, dr("tipoBienServicio"))
            ComboOpeGr.SelectedValue = IIf(System.DBNull.Value.Equals(dr("EsOperaGratu")), 0, dr("EsOperaGratu"))
            txtMotivoOpGrat.Text = IIf(System.DBNull.Value.Equals(dr("EsOperaGratuMot")), "", dr("EsOperaGratuMot"))
            cmbEspecifico2.SelectedValue = IIf(System.DBNull.Value.Equals(dr("ImpuestoTipo2")), 0, dr("ImpuestoTipo2"))
            tasaImp.Text = IIf(System.DBNull.Value.Equals(dr("ImpuestoPorc2")), "", dr("ImpuestoPorc2"))
            txtValEspec2.Text = IIf(System.DBNull.Value.Equals(dr("ImpuestoValor2")), "", dr("ImpuestoValor2"))
            ComboTipoPrecio.SelectedValue = IIf(System.DBNull.Value.Equals(dr("tipoPrecio")), 0, dr("tipoPrecio"))
            TxtCResultado.Text = IIf(System.DBNull.Value.Equals(dr("CResultado")), "", dr("CResultado"))
            ' Unlike the other text fields, tax value and line total fall back to 0, so they still
            ' pass IsNumeric and are formatted as zero.
            txtvalImp.Text = IIf(System.DBNull.Value.Equals(dr("ImpuestoValor")), 0, dr("ImpuestoValor"))
            wdidguia = IIf(System.DBNull.Value.Equals(dr("idguia")), 0, dr("idguia"))
            txtmtotal.Text = IIf(System.DBNull.Value.Equals(dr("MontoItem")), 0, dr("MontoItem"))

            ' A null IndExe is read as "0". Only "1" marks the line exempt, and any other value
            ' shows "No".
            If IIf(System.DBNull.Value.Equals(dr("IndExe")), "0", dr("IndExe")).ToString = "1" Then
                ComboLineaExenta.Text = "Si"
            Else
                ComboLineaExenta.Text = "No"
            End If
            ' Quantity, exchange rate, discounts and tax value use VELTEVIK_DecimalesMoneda. Prices,
            ' subtotal and total use wDecimalesMoneda. For example, 1234.5 with "N2" becomes
            ' "1,234.50" under a culture that groups with commas. Text that is not numeric is left
            ' unchanged.
            If IsNumeric(TxtCantidad.Text) Then
                TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            End If
            If IsNumeric(TxtPrecioMoneda.Text) Then
                TxtPrecioMoneda.Text = CDbl(TxtPrecioMoneda.Text).ToString("N" & wDecimalesMoneda)
            End If
            If IsNumeric(TxtCambio.Text) Then
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            End If
            If IsNumeric(TxtPrecio.Text) Then
                TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N" & wDecimalesMoneda)
            End If
            If IsNumeric(TxtDescDet.Text) Then
                TxtDescDet.Text = CDbl(TxtDescDet.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            End If
            If IsNumeric(txtdescvalor.Text) Then
                txtdescvalor.Text = CDbl(txtdescvalor.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            End If
            If IsNumeric(TxtSubTot.Text) Then
                TxtSubTot.Text = CDbl(TxtSubTot.Text).ToString("N" & wDecimalesMoneda)
            End If
            If IsNumeric(txtvalImp.Text) Then
                txtvalImp.Text = CDbl(txtvalImp.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            End If
            If IsNumeric(txtmtotal.Text) Then
                txtmtotal.Text = CDbl(txtmtotal.Text).ToString("N" & wDecimalesMoneda)
            End If
            If IsNumeric(tasaImp.Text) Then
                tasaImp.Text = CDbl(tasaImp.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            End If
        End If
        ' The reader must be closed before Cierra_Coneccion releases the shared connection.
        dr.Close()
        Cierra_Coneccion()

        ' SelectedValue is 0 when the column was null, so the box is ticked only for a stored tax
        ' code. Neither box is ever unticked here.
        If ComboImpuesto.SelectedValue > 0 Then
            CheckBoxImpEsp.Checked = True
        End If
        If cmbEspecifico2.SelectedValue > 0 Then
            chkEspecifico.Checked = True
        End If

        ' Calcula runs whether or not a detail row was found.
        Calcula()

    End Sub
    ''' <summary>
    ''' Fills the shared header fields that ButtonGrabar_Click and Llena_Campos rely on, so it must
    ''' run before them.
    ''' </summary>
    Private Sub Llena_Cabeza()
        Abre_Coneccion(False)
        Dim oCmdP As New SqlClient.SqlCommand
        ' The header is found by VELTEVIK_LlaveActual2. Nothing values for client and company are sent
        ' as empty strings.
        oCmdP.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_editar @Cliente, @Empresa, @Llave")
        oCmdP.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        oCmdP.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        oCmdP.Parameters.AddWithValue("@Llave", VELTEVIK_LlaveActual2)
        oCmdP.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = oCmdP.ExecuteReader()
        If dr.Read Then
            wtipodoc = IIf(System.DBNull.Value.Equals(dr("TipoDte")), "", dr("TipoDte"))
            widper = IIf(System.DBNull.Value.Equals(dr("CdgintRecep")), "0", dr("CdgintRecep"))
            wcambio = IIf(System.DBNull.Value.Equals(dr("TpoCambio")), "0", dr("TpoCambio"))
            westadodte = IIf(System.DBNull.Value.Equals(dr("EstadoSii")), "", dr("EstadoSii"))
            ' When the header's second currency equals VELTEVIK_Moneda, the local price box is
            ' locked and labelled "Precio $". Otherwise it is editable and labelled with the code,
            ' e.g. TpoMoneda2 "USD" gives "Precio (USD)". A null currency is compared as "".
            If IIf(System.DBNull.Value.Equals(dr("TpoMoneda2")), "", dr("TpoMoneda2")) = VELTEVIK_Moneda Then
                lbl_preciopesos.Visible = False
                TxtPrecio.Enabled = False
                LabelMoneda.Text = "Precio $"
            Else
                lbl_preciopesos.Visible = True
                TxtPrecio.Enabled = True
                LabelMoneda.Text = "Precio (" + IIf(System.DBNull.Value.Equals(dr("TpoMoneda2")), "", dr("TpoMoneda2")) + ")"
            End If
            ' When Llena_Campos runs later, it reformats this text with VELTEVIK_DecimalesMoneda.
            TxtCambio.Text = Convert.ToDouble(wcambio)
            widlibrocabeza = IIf(System.DBNull.Value.Equals(dr("IdLibroCabeza")), 0, dr("IdLibroCabeza"))
        Else
            ' On a missing header, the shared fields keep whatever values they held before. The
            ' reference fields below are still cleared.
            MsgBox("Error. No encontro Datos del documento.")
        End If
        dr.Close()
        Cierra_Coneccion()
        ' The reference fields are cleared first so that a document of another type does not carry
        ' over values from an earlier load.
        WTIPODOCREF1 = ""
        WFOLIOREF1 = ""
        WCODREF1 = ""
        WRAZONREF1 = ""
        ' Val turns the text type into a number, so "56" and "61" match. Only the first reference
        ' row is read.
        If Val(wtipodoc) = 56 Or Val(wtipodoc) = 61 Then
            Abre_Coneccion(False)
            Dim oCmdP3 As New SqlClient.SqlCommand
            oCmdP3.CommandText = String.Format("exec TORVEREX_FEventadocref_buscar @Llave")
            oCmdP3.Parameters.AddWithValue("@Llave", VELTEVIK_LlaveActual2)
            oCmdP3.Connection = Conn
            Dim dr3 As SqlClient.SqlDataReader
            dr3 = oCmdP3.ExecuteReader()
            If dr3.Read Then
                WTIPODOCREF1 = IIf(System.DBNull.Value.Equals(dr3("tpodocref")), 0, dr3("tpodocref"))
                WFOLIOREF1 = IIf(System.DBNull.Value.Equals(dr3("folioref")), "", dr3("folioref"))
                WCODREF1 = IIf(System.DBNull.Value.Equals(dr3("codref")), 0, dr3("codref"))
                WRAZONREF1 = IIf(System.DBNull.Value.Equals(dr3("razonref")), "", dr3("razonref"))
            Else
                MsgBox("Debe Agregar Documento de Referencia")
                ' Me.Close does not leave this method, so the reader and the connection are still
                ' closed afterward.
                Me.Close()
            End If
            dr3.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: name, then quantity, then price. The first failure shows a message and
    ''' exits before Calcula and Grabar.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtNombre.Text.Trim = "" Then
            MsgBox("Debe agregar Nombre del Item.")
            Exit Sub
        End If

        If IsNumeric(TxtCantidad.Text) Then
            ' A zero quantity is allowed for types 52, 61 and 56. For example, wtipodoc "33" with
            ' quantity "0" is rejected, while wtipodoc "61" with "0" passes. Non-numeric text is
            ' rejected for every type.
            If (CDbl(TxtCantidad.Text) = 0) And (wtipodoc <> "52" And wtipodoc <> "61" And wtipodoc <> "56") Then
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Cantidad No es un numero valido.")
            Exit Sub
        End If

        If IsNumeric(TxtPrecio.Text) Then
            ' The same zero rule as quantity: zero price is accepted for types 52, 61 and 56 and
            ' rejected for all others.
            If (CDbl(TxtPrecio.Text) = 0) And (wtipodoc <> "52" And wtipodoc <> "61" And wtipodoc <> "56") Then
                MsgBox("Debe agregar Precio valido distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Precio No es un numero valido.")
            Exit Sub
        End If

        ' Calcula runs again right before Grabar, so anything it computes reflects the user's
        ' latest edits, not the values it produced at load time.
        Calcula()
        Grabar()

    End Sub

End Class
