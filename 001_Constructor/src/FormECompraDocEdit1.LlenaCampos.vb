' Loads one purchase-document line into this edit form from SQL Server stored procedures and
' formats its numbers for display. Llena_Cabeza reads the document header into shared w-prefixed
' fields and fills TxtCResultado from the TORVEREX_mobras_Editar lookup. Llena_Campos then reads
' the detail row, passing the header's wclasedoc, and replaces TxtCResultado only when the line
' has its own value. Both routines open the shared connection Conn through Abre_Coneccion and
' release it through Cierra_Coneccion. Option Compare Text makes string comparisons in this file
' ignore case, so "CHILE" or "lcg" match the literals below.
Option Compare Text

Imports System.Data.SqlClient


Partial Public Class FormECompraDocEdit1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads one detail row keyed by TxtIdDetalle and copies each column to its control, turning a
    ''' database null into empty text (or 0 for the guide number, total cost and sales-note fields).
    ''' It then reformats the numbers. It expects wclasedoc to be set and, for Chile, objTipoDoc. If
    ''' no row is returned, the controls keep their previous contents.
    ''' </summary>
    Private Sub Llena_Campos()
        ' Rutina que lee la tabla y coloca los datos en los campos de la pantalla
        Call Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand
        Comando.CommandText = String.Format("exec TORVEREX_compdocdetalle_editar @IdDetalle,@ClaseDoc")
        Comando.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
        Comando.Parameters.AddWithValue("@ClaseDoc", If(wclasedoc, ""))
        Comando.Connection = Conn
        Dim RegCos As SqlClient.SqlDataReader
        RegCos = Comando.ExecuteReader
        ' The Try covers only the reading and formatting, so the Finally closes the reader and
        ' connection even when a missing column or a bad conversion throws.
        Try
        If RegCos.Read Then
            TxtIdRec.Text = IIf(System.DBNull.Value.Equals(RegCos("IdRec")), "", RegCos("IdRec"))
            TxtIdGuia.Text = IIf(System.DBNull.Value.Equals(RegCos("IdGuia")), "", RegCos("IdGuia"))
            TxtNroGuia.Text = IIf(System.DBNull.Value.Equals(RegCos("NroGuia")), "0", RegCos("NroGuia"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(RegCos("Nombre")), "", RegCos("Nombre"))
            TxtUnidad.Text = IIf(System.DBNull.Value.Equals(RegCos("Unidad")), "", RegCos("Unidad"))
            TxtUniEmbalaje.Text = IIf(System.DBNull.Value.Equals(RegCos("UniEmbalaje")), "", RegCos("UniEmbalaje"))
            TxtFactor.Text = IIf(System.DBNull.Value.Equals(RegCos("Factor")), "", RegCos("Factor"))
            TxtCantidad.Text = IIf(System.DBNull.Value.Equals(RegCos("Cantidad")), "", RegCos("Cantidad"))
            TxtPrecioMoneda.Text = IIf(System.DBNull.Value.Equals(RegCos("PrecioMoneda")), "", RegCos("PrecioMoneda"))
            TxtPrecio.Text = IIf(System.DBNull.Value.Equals(RegCos("Precio")), "", RegCos("Precio"))
            TxtDescDet.Text = IIf(System.DBNull.Value.Equals(RegCos("DescDet")), "", RegCos("DescDet"))
            TxtSubTot.Text = IIf(System.DBNull.Value.Equals(RegCos("SubTot")), "", RegCos("SubTot"))
            TxtNotas.Text = IIf(System.DBNull.Value.Equals(RegCos("Notas")), "", RegCos("Notas"))
            ComboConStock.Text = IIf(System.DBNull.Value.Equals(RegCos("ConStock")), "", RegCos("ConStock"))
            ComboLineaExenta.Text = IIf(System.DBNull.Value.Equals(RegCos("LineaExenta")), "", RegCos("LineaExenta"))
            TxtCodigoArea.Text = IIf(System.DBNull.Value.Equals(RegCos("CodigoArea")), "", RegCos("CodigoArea"))
            TxtNombreArea.Text = IIf(System.DBNull.Value.Equals(RegCos("NombreArea")), "", RegCos("NombreArea"))
            TxtPartida.Text = IIf(System.DBNull.Value.Equals(RegCos("Partida")), "", RegCos("Partida"))
            TxtIdDet.Text = IIf(System.DBNull.Value.Equals(RegCos("IdDet")), "", RegCos("IdDet"))
            TxtNombrePartida.Text = IIf(System.DBNull.Value.Equals(RegCos("NombrePartida")), "", RegCos("NombrePartida"))
            TxtImpuestoTipo.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoTipo")), "", RegCos("ImpuestoTipo"))
            ComboImpuestoRecupera.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoRecupera")), "", RegCos("ImpuestoRecupera"))
            TxtImpuestoPorc.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoPorc")), "", RegCos("ImpuestoPorc"))
            TxtImpuestoValor.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoValor")), "", RegCos("ImpuestoValor"))
            TxtImpuestoCuenta.Text = IIf(System.DBNull.Value.Equals(RegCos("ImpuestoCuenta")), "", RegCos("ImpuestoCuenta"))
            TxtBodega.Text = IIf(System.DBNull.Value.Equals(RegCos("Bodega")), "", RegCos("Bodega"))
            ' CResultado is replaced only when the line carries a non-empty value, so a blank line
            ' keeps the value Llena_Cabeza took from the work lookup.
            If IIf(System.DBNull.Value.Equals(RegCos("CResultado")), "", RegCos("CResultado")) <> "" Then
                TxtCResultado.Text = IIf(System.DBNull.Value.Equals(RegCos("CResultado")), "", RegCos("CResultado"))
            End If
            TxtCuentaContable.Text = IIf(System.DBNull.Value.Equals(RegCos("CuentaContable")), "", RegCos("CuentaContable"))
            ' For a null column IIf yields the number 0, which becomes the text "0" when assigned
            ' to Text.
            TxtTotalCosto.Text = IIf(System.DBNull.Value.Equals(RegCos("TotalCosto")), 0, RegCos("TotalCosto"))
            txtIdNV.Text = IIf(System.DBNull.Value.Equals(RegCos("IdNVenta")), 0, RegCos("IdNVenta"))
            TxtNumNV.Text = IIf(System.DBNull.Value.Equals(RegCos("nroNotaVenta")), 0, RegCos("nroNotaVenta"))
            TxtDescripcionOC.Text = IIf(System.DBNull.Value.Equals(RegCos("DescNotaVent")), "", RegCos("DescNotaVent"))

            'defino numero de decimales a mostrar en pantalla
            'FORMATOS CLP
            If IsNumeric(TxtCantidad.Text) Then
                ' N5 rounds to five decimals and adds group separators, e.g. 1234.123456 shows as
                ' 1,234.12346; later steps parse this formatted text back with CDbl.
                TxtCantidad.Text = CType(TxtCantidad.Text, Double).ToString("N5")
            End If
            If IsNumeric(TxtPrecioMoneda.Text) Then
                TxtPrecioMoneda.Text = CType(TxtPrecioMoneda.Text, Double).ToString("N2")
            End If
            If IsNumeric(TxtPrecio.Text) Then
                TxtPrecio.Text = CType(TxtPrecio.Text, Double).ToString("N2")
            End If
            If IsNumeric(TxtDescDet.Text) Then
                TxtDescDet.Text = CType(TxtDescDet.Text, Double).ToString("N2")
            End If
            ' Chile gets fixed two-decimal display with rounding; other countries keep the number
            ' as stored.
            If VELTEVIK_Pais = "Chile" Then
                If IsNumeric(TxtSubTot.Text) Then
                    ' CLng rounds halves to even (1234.5 to 1234, 1235.5 to 1236), and N2 then
                    ' shows ".00". Only LCG guides keep real decimals. objTipoDoc must
                    ' already be set here.
                    TxtSubTot.Text = If(objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si", CType(TxtSubTot.Text, Double).ToString("N2"), CType(TxtSubTot.Text, Long).ToString("N2"))
                End If
                If IsNumeric(TxtImpuestoValor.Text) Then
                    ' Same rounding rule as the subtotal: outside LCG guides the tax
                    ' amount is shown as a whole number.
                    TxtImpuestoValor.Text = If(objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si", CType(TxtImpuestoValor.Text, Double).ToString("N2"), CType(TxtImpuestoValor.Text, Long).ToString("N2"))
                End If
            Else
                'Paises Latinoamerica
                If IsNumeric(TxtSubTot.Text) Then
                    ' Outside Chile the Double is assigned without a format string, so it shows in
                    ' general form with no group separator and all its decimals, e.g. 1234.5 stays
                    ' 1234.5.
                    TxtSubTot.Text = CType(TxtSubTot.Text, Double)
                End If
                If IsNumeric(TxtImpuestoValor.Text) Then
                    TxtImpuestoValor.Text = CType(TxtImpuestoValor.Text, Double)
                End If
            End If
            If IsNumeric(TxtImpuestoPorc.Text) Then
                TxtImpuestoPorc.Text = CType(TxtImpuestoPorc.Text, Double).ToString("N2")
            End If
            If IsNumeric(TxtTotalCosto.Text) Then
                TxtTotalCosto.Text = CType(TxtTotalCosto.Text, Double).ToString("N2")
            End If

            'ajuste para facturas de compra
            If IsNumeric(TxtCantMinima.Text) Then
                TxtCantMinima.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text)).ToString("N2")
            End If
            If IsNumeric(TxtPrecMinimo.Text) Then
                ' Example: a Precio of 1200 and a Factor of 12 give a minimum price of 100.00.
                TxtPrecMinimo.Text = (CDbl(TxtPrecio.Text) / CDbl(TxtFactor.Text)).ToString("N2")
            End If


            'guardo cantidad inicial y precio inicial
            xcant_ini = If(IsNumeric(TxtCantidad.Text), CDbl(TxtCantidad.Text), 0)
            ' The starting quantity and subtotal are taken after formatting, so they hold the
            ' rounded, displayed values. In Chile outside LCG guides, a subtotal of 1234.5 is
            ' stored as 1234. Non-numeric text gives 0.
            xvalor_ini = If(IsNumeric(TxtSubTot.Text), CDbl(TxtSubTot.Text), 0)

        End If
        Finally
        ' The reader is closed before Cierra_Coneccion, which releases the connection the reader
        ' depends on.
        RegCos.Close()

        Call Cierra_Coneccion()
        End Try
        ' Define_Paneles runs after the connection is closed, even when no row was found. An
        ' exception raised inside the Try skips it.
        Call Define_Paneles()

    End Sub
    ''' <summary>
    ''' Reads the header selected by client, company and VELTEVIK_LlaveActual2 into the shared
    ''' w-fields used by other routines, such as wclasedoc for Llena_Campos. It then reads
    ''' TxtCResultado from the work record for VELTEVIK_Obra. A missing row in either query only
    ''' shows a message and leaves the earlier values in place.
    ''' </summary>
    Private Sub Llena_Cabeza()
        ' Lee los datos de la cabeza del documento
        Call Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand
        Comando.CommandText = String.Format("exec TORVEREX_compdoccabeza_editar @Cliente,@Empresa,@Llave")
        Comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Comando.Parameters.AddWithValue("@Llave", VELTEVIK_LlaveActual2)
        Comando.Connection = Conn

        Dim RegCos As SqlClient.SqlDataReader
        RegCos = Comando.ExecuteReader
        If RegCos.Read Then
            wtipodoc = IIf(System.DBNull.Value.Equals(RegCos("TipoDoc")), "", RegCos("TipoDoc"))
            ' Numeric header fields fall back to the text "0" and text fields to "" when the
            ' column is null.
            widper = IIf(System.DBNull.Value.Equals(RegCos("IdPer")), "0", RegCos("IdPer"))
            wcambio = IIf(System.DBNull.Value.Equals(RegCos("Cambio")), "0", RegCos("Cambio"))
            wcambioamonedaemp = IIf(System.DBNull.Value.Equals(RegCos("CambioaMonedaEmp")), "0", RegCos("CambioaMonedaEmp"))
            westadoaprobado = IIf(System.DBNull.Value.Equals(RegCos("EstadoAprobado")), "", RegCos("EstadoAprobado"))
            westadodoc = IIf(System.DBNull.Value.Equals(RegCos("EstadoDoc")), "", RegCos("EstadoDoc"))
            wclasedoc = IIf(System.DBNull.Value.Equals(RegCos("ClaseDoc")), "", RegCos("ClaseDoc"))
            ' The price label shows the currency, e.g. a Moneda of X gives "Precio X"; a null
            ' currency leaves just "Precio ".
            LabelMoneda.Text = "Precio " + IIf(System.DBNull.Value.Equals(RegCos("Moneda")), "", RegCos("Moneda"))
            wmoneda = IIf(System.DBNull.Value.Equals(RegCos("Moneda")), "", RegCos("Moneda"))
            widlibrocabeza = IIf(System.DBNull.Value.Equals(RegCos("IdLibroCabeza")), "0", RegCos("IdLibroCabeza"))
        Else
            MsgBox("Error. No encontro Datos del documento.")
        End If
        ' The first reader must be closed before the second ExecuteReader, because a SqlConnection
        ' allows only one open reader unless multiple active result sets are enabled.
        RegCos.Close()

        Comando = New SqlClient.SqlCommand
        Comando.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        Comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Comando.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        Comando.Connection = Conn

        RegCos = Comando.ExecuteReader
        If RegCos.Read Then
            ' This is the value that Llena_Campos keeps when the line's own CResultado is empty.
            TxtCResultado.Text = IIf(System.DBNull.Value.Equals(RegCos("CResultado")), "", RegCos("CResultado"))
        Else
            MsgBox("Error. No encontro Datos del documento.")
        End If
        RegCos.Close()
        Call Cierra_Coneccion()

    End Sub

End Class
