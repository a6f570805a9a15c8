' Loads one line of a sales document and its header, lets the user pick a dispatch note pending
' billing from a grid, rebuilds price and subtotal from the currency price and the header rate,
' and saves the line through stored procedures. The load runs Llena_Cabeza, Inicia_campos,
' Llena_Campos and BuscarGuia in that order, and the header values stored in the w fields are read
' by every later step. Saving runs Chequea_Saldo, the input checks and Verifica_Montos, then
' writes the line. Only after a successful write does it call Actualiza_Estados,
' Graba_DocumentoCuentasV and Chequea_Cuentas_CentralizacionV and refresh the grid. Each query
' opens the shared Conn with Abre_Coneccion before its command. Option Compare Text makes every
' string comparison here case-insensitive, so "si" matches "Si".
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Edits one line of a sales document that bills a pending dispatch note. The line id comes from
''' VELTEVIK_LlaveActual and the header id from VELTEVIK_LlaveActual2.
''' </summary>
Public Class FormVentaDocEdit1

    Public wcambio As Double
    Public widper As Long
    ''' <summary>
    ''' Nonzero when the header has an IdLibroCabeza; any nonzero value puts Inicia_campos into
    ''' limited-edit mode.
    ''' </summary>
    Public widlibrocabeza As Long
    Public wclasedoc As String
    Public wtipodoc As String
    Public wmoneda As String
    Public westadoaprobado As String
    Public westadodoc As String
    ''' <summary>
    ''' Header id to scroll to in the grid after BuscarGuia fills it. The load sets it to 0, which
    ''' skips the repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Set at load from aTipoDoc(29). Calcula and Grabar compare it with aTipoDoc(29), while
    ''' Verifica_Montos and the tax picker test wtipodoc instead.
    ''' </summary>
    Public xtipodoc As String
    ''' <summary>
    ''' Subtotal and quantity the line had when loaded. Chequea_Saldo adds the subtotal back to the
    ''' open balance, so the line's own earlier amount is not counted twice against the note.
    ''' </summary>
    Public xvalor_ini As Double
    Public xcant_ini As Double
    ''' <summary>
    ''' Set True only at the end of a Grabar that raised no exception; ButtonGrabar_Click reads it
    ''' right after the call.
    ''' </summary>
    Private wgrabado As Boolean

    Private Sub FormVentaDocEdit1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVentaDocEdit1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The ids arrive through globals set by the caller before the form is shown; the detail id
        ' goes into TxtIdDetalle so the later queries read it from the box.
        TxtIdDetalle.Text = VELTEVIK_LlaveActual
        TxtIdCabeza.Text = VELTEVIK_LlaveActual2
        xtipodoc = aTipoDoc(29)
        KeyBuscar = 0
        Inicia_Usuario()
        ' Llena_Cabeza sets wclasedoc, wtipodoc, wcambio and widper, which Inicia_campos,
        ' Llena_Campos and BuscarGuia, called after it, read.
        Llena_Cabeza()
        Inicia_campos()
        Llena_Campos()
        BuscarGuia()
        lblSiglaMoneda.Text = "Precio " & VELTEVIK_SignoMoneda

    End Sub

    Private Sub Inicia_campos()

        TxtIdGuia.Text = 0
        TxtNombre.Text = ""
        TxtCantidad.Text = 0
        TxtPrecioMoneda.Text = 0
        TxtPrecio.Text = 0
        TxtDescDet.Text = 0
        TxtSubTot.Text = 0
        TxtNotas.Text = ""

        ComboConStock.Text = IIf(wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3), "Si", "No")
        ComboLineaExenta.Text = "No"
        TxtImpuestoTipo.Text = ""
        ComboImpuestoRecupera.Text = "No"
        TxtImpuestoPorc.Text = 0
        TxtImpuestoValor.Text = 0
        TxtImpuestoCuenta.Text = ""

        ComboConStock.Items.Clear()
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ComboLineaExenta.Items.Clear()
        ComboLineaExenta.Items.Add("Si")
        ComboLineaExenta.Items.Add("No")
        ComboLineaExenta.SelectedIndex = 1

        ComboConImpEspecifico.Items.Clear()
        ComboConImpEspecifico.Items.Add("Si")
        ComboConImpEspecifico.Items.Add("No")
        ComboConImpEspecifico.SelectedIndex = 1

        ComboImpuestoRecupera.Items.Clear()
        ComboImpuestoRecupera.Items.Add("Si")
        ComboImpuestoRecupera.Items.Add("No")
        ComboImpuestoRecupera.SelectedIndex = 0

        If westadoaprobado = aEstadoAprobado(2) Or widlibrocabeza <> 0 Or westadodoc = aEstadoDoc(2) Then
            If westadoaprobado = aEstadoAprobado(2) And widlibrocabeza <> 0 Then
                MsgBox("Documento aprobado y centralizado. Acceso limitado a edicion.")
            ElseIf westadoaprobado = aEstadoAprobado(2) Then
                MsgBox("Documento aprobado. Acceso limitado a edicion.")
            ElseIf widlibrocabeza <> 0 Then
                MsgBox("Documento centralizado. Acceso limitado a edicion.")
            ElseIf westadodoc = aEstadoDoc(2) Then
                MsgBox("Documento terminado. Acceso limitado a edicion.")
            End If
            PanelBusqueda.Enabled = False
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = True
            TxtDescDet.ReadOnly = True
            TxtNotas.ReadOnly = True
            ComboLineaExenta.Enabled = False
            ButtonAyudaImpuesto.Enabled = False
            ComboConImpEspecifico.Enabled = False
            ComboImpuestoRecupera.Enabled = False
            ButtonAyudaImpCuenta.Enabled = False
            ButtonAyudaImpCuentaA.Enabled = False
            TxtImpuestoValor.ReadOnly = True
        End If

        If wclasedoc = aClaseDoc(1) Then
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = False
            TxtDescDet.ReadOnly = True
            ComboConStock.SelectedIndex = 1
            ComboConStock.Enabled = False
        ElseIf wclasedoc = aClaseDoc(3) Then
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = True
            TxtDescDet.ReadOnly = True
            TxtSubTot.ReadOnly = False
        End If

        ' Inicia_campos has just put 0 in TxtImpuestoValor, so this sets ComboConImpEspecifico to
        ' "No" and hides the tax panel until Llena_Campos loads a real value.
        Define_Paneles()

        TxtNroDoc1.Text = 0
        TxtDescripcion1.Text = ""
        DTPDesde1.Value = "01/01/2000"
        DTPHasta1.Value = "01/01/2020"
        ButtonEditar1.Enabled = False
        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False
        Define_Paneles()

    End Sub

    Private Sub Llena_Campos()

        Dim rs As SqlDataReader

        Abre_Coneccion()

        Dim sqlc As New SqlCommand
        sqlc.CommandText = String.Format("exec TORVEREX_ventadocdetalle_editar @iddetalle,@clasedoc")
        sqlc.Connection = Conn
        sqlc.Parameters.AddWithValue("@iddetalle", TxtIdDetalle.Text)
        sqlc.Parameters.AddWithValue("@clasedoc", wclasedoc & "")
        rs = sqlc.ExecuteReader

        ' When no row comes back, the boxes keep the zeros from Inicia_campos and xcant_ini and
        ' xvalor_ini are left unchanged.
        If rs.Read Then

            TxtIdGuia.Text = IIf(System.DBNull.Value.Equals(rs.Item("IdGuia")), "", rs.Item("IdGuia"))
            TxtNombre.Text = IIf(System.DBNull.Value.Equals(rs.Item("Nombre")), "", rs.Item("Nombre"))
            TxtCantidad.Text = IIf(System.DBNull.Value.Equals(rs.Item("Cantidad")), "", rs.Item("Cantidad"))
            TxtPrecioMoneda.Text = IIf(System.DBNull.Value.Equals(rs.Item("PrecioMoneda")), "", rs.Item("PrecioMoneda"))
            TxtPrecio.Text = IIf(System.DBNull.Value.Equals(rs.Item("Precio")), "", rs.Item("Precio"))
            TxtDescDet.Text = IIf(System.DBNull.Value.Equals(rs.Item("DescDet")), "", rs.Item("DescDet"))
            TxtSubTot.Text = IIf(System.DBNull.Value.Equals(rs.Item("SubTot")), "", rs.Item("SubTot"))
            TxtNotas.Text = IIf(System.DBNull.Value.Equals(rs.Item("Notas")), "", rs.Item("Notas"))

            ComboConStock.Text = IIf(System.DBNull.Value.Equals(rs.Item("ConStock")), "", rs.Item("ConStock"))
            ComboLineaExenta.Text = IIf(System.DBNull.Value.Equals(rs.Item("LineaExenta")), "", rs.Item("LineaExenta"))
            TxtImpuestoTipo.Text = IIf(System.DBNull.Value.Equals(rs.Item("ImpuestoTipo")), "", rs.Item("ImpuestoTipo"))
            ComboImpuestoRecupera.Text = IIf(System.DBNull.Value.Equals(rs.Item("ImpuestoRecupera")), "", rs.Item("ImpuestoRecupera"))
            TxtImpuestoPorc.Text = IIf(System.DBNull.Value.Equals(rs.Item("ImpuestoPorc")), "", rs.Item("ImpuestoPorc"))
            TxtImpuestoValor.Text = IIf(System.DBNull.Value.Equals(rs.Item("ImpuestoValor")), "", rs.Item("ImpuestoValor"))
            TxtImpuestoCuenta.Text = IIf(System.DBNull.Value.Equals(rs.Item("ImpuestoCuenta")), "", rs.Item("ImpuestoCuenta"))

            ' Numbers are shown with thousand separators and fixed decimals (quantity 4, money 2);
            ' the later CDbl calls read this text back in the current culture.
            If IsNumeric(TxtCantidad.Text) Then TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N4")
            If IsNumeric(TxtPrecioMoneda.Text) Then TxtPrecioMoneda.Text = CDbl(TxtPrecioMoneda.Text).ToString("N2")
            If IsNumeric(TxtPrecio.Text) Then TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
            If IsNumeric(TxtDescDet.Text) Then TxtDescDet.Text = CDbl(TxtDescDet.Text).ToString("N2")
            ' Both branches of the IIf format with "N2", so the aTipoDoc(17) test leaves the text
            ' the same either way.
            If IsNumeric(TxtSubTot.Text) Then TxtSubTot.Text = IIf(wtipodoc = aTipoDoc(17), CDbl(TxtSubTot.Text).ToString("N2"), CDbl(TxtSubTot.Text).ToString("N2"))
            If IsNumeric(TxtImpuestoValor.Text) Then TxtImpuestoValor.Text = IIf(wtipodoc = aTipoDoc(17), CDbl(TxtImpuestoValor.Text).ToString("N2"), CDbl(TxtImpuestoValor.Text).ToString("N2"))
            If IsNumeric(TxtImpuestoPorc.Text) Then TxtImpuestoPorc.Text = CDbl(TxtImpuestoPorc.Text).ToString("N2")

            ' The snapshot is taken from the formatted text after rounding, so a stored subtotal
            ' of 47500.004 is kept as 47500.00.
            xcant_ini = CDbl(TxtCantidad.Text)
            xvalor_ini = CDbl(TxtSubTot.Text)

        End If

        rs.Close()

        Cierra_Coneccion()

        ' Shows or hides the tax panel from the loaded tax value, overriding the "No" that
        ' Inicia_campos left.
        Define_Paneles()

    End Sub

    Private Sub Llena_Cabeza()

        Dim rs As SqlDataReader

        Abre_Coneccion()

        Dim sqlc As New SqlCommand
        ' The header is looked up by client, company and header id; the class, type, rate and
        ' states read here decide what Inicia_campos locks and how prices are computed.
        sqlc.CommandText = String.Format("exec TORVEREX_ventadoccabeza_editar @cliente,@empresa,@idcabeza")
        sqlc.Connection = Conn
        sqlc.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        sqlc.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        sqlc.Parameters.AddWithValue("@idcabeza", Val(TxtIdCabeza.Text))
        rs = sqlc.ExecuteReader

        If rs.Read Then

            wtipodoc = IIf(System.DBNull.Value.Equals(rs.Item("TipoDoc")), "", rs.Item("TipoDoc"))
            ' wcambio keeps the header's rate with its decimals (950.6 stays 950.6). Every price on
            ' this screen uses it. A null rate becomes 0.
            widper = IIf(System.DBNull.Value.Equals(rs.Item("IdPer")), "0", rs.Item("IdPer"))
            wcambio = IIf(System.DBNull.Value.Equals(rs.Item("Cambio")), "0", rs.Item("Cambio"))
            westadoaprobado = IIf(System.DBNull.Value.Equals(rs.Item("EstadoAprobado")), "", rs.Item("EstadoAprobado"))
            westadodoc = IIf(System.DBNull.Value.Equals(rs.Item("EstadoDoc")), "", rs.Item("EstadoDoc"))
            wclasedoc = IIf(System.DBNull.Value.Equals(rs.Item("ClaseDoc")), "", rs.Item("ClaseDoc"))
            LabelMoneda.Text = "Precio " & IIf(System.DBNull.Value.Equals(rs.Item("Moneda")), "", rs.Item("Moneda"))
            wmoneda = IIf(System.DBNull.Value.Equals(rs.Item("Moneda")), "", rs.Item("Moneda"))
            ' Null numeric columns come back as the string "0", which the Long and Double fields
            ' convert to 0; null text columns become "".
            widlibrocabeza = IIf(System.DBNull.Value.Equals(rs.Item("IdLibroCabeza")), "0", rs.Item("IdLibroCabeza"))

        Else

            ' Without a header row, the w fields keep their defaults: empty or Nothing strings and
            ' a rate of 0, which makes every price computed from wcambio 0.
            MsgBox("Error. No encontro Datos del documento.")

        End If

        rs.Close()

        Cierra_Coneccion()

        ' Runs whether or not a header row was found, so it may receive an empty type.
        LlenaVariables_TipoDoc(wtipodoc)

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Not Chequea_Saldo() Then
            MsgBox("El valor ingresado excede el saldo por facturar.")
            Exit Sub
        End If

        ' Every save from this screen sends @constock as "No", whatever the combo showed before.
        ComboConStock.Text = "No"

        ' Val of an empty or non-numeric id is 0, so a line with no dispatch note picked is
        ' rejected here.
        If Val(TxtIdGuia.Text) = 0 Then
            MsgBox("Debe agregar Nº Documento Valido.")
            Exit Sub
        End If
        ' A zero or non-numeric quantity stops the save here. Class aClaseDoc(3), the class whose
        ' TxtSubTot is editable, may save a
        ' zero quantity and price.
        If IsNumeric(TxtCantidad.Text) Then
            If CDbl(TxtCantidad.Text) = 0 And wclasedoc <> aClaseDoc(3) Then
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Cantidad No es un numero valido.")
            Exit Sub
        End If

        If IsNumeric(TxtPrecio.Text) Then
            If CDbl(TxtPrecio.Text) = 0 And wclasedoc <> aClaseDoc(3) Then
                MsgBox("Debe agregar Precio valido distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Precio No es un numero valido.")
            Exit Sub
        End If
        If ComboLineaExenta.Text = "" Then
            MsgBox("Debe agregar Linea Exenta Valido.")
            Exit Sub
        End If

        If ComboConImpEspecifico.Text = "" Then
            MsgBox("Debe agregar Con Imp.Especifico Valido.")
            Exit Sub
        End If
        ' The account is required only when the special tax applies and is recoverable; a
        ' non-recoverable tax may be saved with no account.
        If ComboConImpEspecifico.Text = "Si" And (TxtImpuestoCuenta.Text = "" And ComboImpuestoRecupera.Text = "Si") Then
            MsgBox("Debe agregar Cuenta contable de Imp.Especifico Valida.")
            Exit Sub
        End If

        ' Calcula rebuilds price and subtotal from the currency price. Class aClaseDoc(3) keeps
        ' the subtotal typed into the box.
        If wclasedoc <> aClaseDoc(3) Then Calcula()

        ' Runs after Calcula, so the server checks the recomputed price and subtotal.
        If Not Verifica_Montos() Then
            Exit Sub
        End If

        Grabar()

        If Not wgrabado Then
            Exit Sub
        End If

        ' The state update must read TxtIdGuia before Inicia_campos below resets it to 0.
        If wclasedoc = aClaseDocVta(1) Then

            Actualiza_Estados("Nota de Venta", Val(TxtIdGuia.Text))

        ElseIf wclasedoc = aClaseDocVta(0) Then

            Actualiza_Estados("Doc.Venta", Val(TxtIdGuia.Text))

        End If

        ' Resets the boxes to zeros and may show the limited-access message again, since the
        ' header state fields are not reloaded after the save.
        Inicia_campos()

        'Pasa al documento contable

        Graba_DocumentoCuentasV(TxtIdCabeza.Text)

        Actualiza_Estados("GDp.Venta", TxtIdCabeza.Text)

        Chequea_Cuentas_CentralizacionV(TxtIdCabeza.Text)

        ' Refreshes the pending-notes grid, which also turns ButtonEditar1 back on after
        ' Inicia_campos turned it off.
        BuscarGuia()

    End Sub

    ''' <summary>
    ''' Asks TORVEREX_ventadocdetalle_Verificar for the remaining balances and applies the tolerance
    ''' from the options. Returns False when no row comes back or a limit is exceeded. An exception
    ''' is shown and the result is False.
    ''' </summary>
    Private Function Verifica_Montos() As Boolean

        Dim x_res As Boolean

        x_res = True

        Try

            Abre_Coneccion()

            Dim rs As SqlDataReader

            Dim sqlc As New SqlCommand("TORVEREX_ventadocdetalle_Verificar", Conn)
            sqlc.CommandType = CommandType.StoredProcedure

            Dim paramidfolcab As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
            ' Val turns an empty or non-numeric id into 0 instead of throwing.
            paramidfolcab.Value = Val(TxtIdDetalle.Text)
            sqlc.Parameters.Add(paramidfolcab)

            Dim paramid As New SqlParameter("@idguia", SqlDbType.BigInt)
            paramid.Value = Val(TxtIdGuia.Text)
            sqlc.Parameters.Add(paramid)

            Dim paramfac As New SqlParameter("@factor", SqlDbType.Money)
            paramfac.Value = 1
            sqlc.Parameters.Add(paramfac)

            Dim paramcan As New SqlParameter("@cantidad", SqlDbType.Money)
            paramcan.Value = CDbl(TxtCantidad.Text)
            sqlc.Parameters.Add(paramcan)

            Dim paramprC As New SqlParameter("@preciomoneda", SqlDbType.Money)
            paramprC.Value = CDbl(TxtPrecioMoneda.Text)
            sqlc.Parameters.Add(paramprC)

            Dim parampr As New SqlParameter("@precio", SqlDbType.Money)
            parampr.Value = CDbl(TxtPrecio.Text)
            sqlc.Parameters.Add(parampr)

            Dim paramdes As New SqlParameter("@descdet", SqlDbType.Money)
            paramdes.Value = CDbl(TxtDescDet.Text)
            sqlc.Parameters.Add(paramdes)

            Dim paramsub As New SqlParameter("@subtot", SqlDbType.Money)
            ' For other types the subtotal is sent rounded to a whole number by CInt, which rounds
            ' halves to even: 1,234.56 goes as 1235 and 2.5 as 2.
            paramsub.Value = IIf(wtipodoc = aTipoDoc(29), CDbl(TxtSubTot.Text), CInt(TxtSubTot.Text))
            sqlc.Parameters.Add(paramsub)

            Dim paramtipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            paramtipodoc.Value = wtipodoc
            sqlc.Parameters.Add(paramtipodoc)

            Dim paramclasedoc As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            paramclasedoc.Value = wclasedoc
            sqlc.Parameters.Add(paramclasedoc)

            rs = sqlc.ExecuteReader

            If rs.Read Then

                ' The tolerance is a percentage of the line's own amount: with PorcDesviacionOC 5
                ' and quantity 20, xsaldo is 1, so CantSaldo -0.5 passes and -1.5 fails.
                Dim xporc_desv As Double = Lee_Opciones("PorcDesviacionOC")
                Dim xsaldo As Double

                If wclasedoc = "Segun N.Venta" Then

                    xsaldo = xporc_desv * CDbl(TxtCantidad.Text) / 100

                    ' The check runs only when option ValidaOCVC is "Si"; a null CantSaldo counts
                    ' as 0 and passes. And is not short-circuit, so both sides are read either
                    ' way.
                    If Lee_Opciones("ValidaOCVC") = "Si" And IIf(System.DBNull.Value.Equals(rs.Item("CantSaldo")), 0, rs.Item("CantSaldo")) < -xsaldo Then
                        MsgBox("Cantidad supera a la ordenada en :" & IIf(System.DBNull.Value.Equals(rs.Item("CantSaldo")), 0, rs.Item("CantSaldo")))
                        x_res = False
                    End If

                    xsaldo = xporc_desv * CDbl(TxtSubTot.Text) / 100

                    ' Same rule on value: with tolerance 5 and subtotal 10,000 the allowed overrun
                    ' is 500, so TotSaldo -400 passes and -600 fails.
                    If Lee_Opciones("ValidaOCVT") = "Si" And IIf(System.DBNull.Value.Equals(rs.Item("TotSaldo")), 0, rs.Item("TotSaldo")) < -xsaldo Then
                        MsgBox("Total supera al ordenado en :" & IIf(System.DBNull.Value.Equals(rs.Item("TotSaldo")), 0, rs.Item("TotSaldo")))
                        x_res = False
                    End If

                ElseIf wclasedoc = "Segun G.Despacho" Then

                    ' For a dispatch note only the value is checked, against option ValidaGDVT.
                    ' Any other class skips every check and returns True once a row comes back.
                    xsaldo = xporc_desv * CDbl(TxtSubTot.Text) / 100

                    If Lee_Opciones("ValidaGDVT") = "Si" And IIf(System.DBNull.Value.Equals(rs.Item("TotSaldo")), 0, rs.Item("TotSaldo")) < -xsaldo Then
                        MsgBox("Valor supera al Neto de la Guia de despacho en :" & IIf(System.DBNull.Value.Equals(rs.Item("TotSaldo")), 0, rs.Item("TotSaldo")))
                        x_res = False
                    End If

                End If

            Else

                MsgBox("Error. No encontro Datos del documento.")
                x_res = False

            End If

            rs.Close()

            Cierra_Coneccion()

        Catch ex As Exception

            MsgBox(ex.ToString)
            x_res = False

        End Try

        Return x_res

    End Function

    ''' <summary>
    ''' Saves the line through TORVEREX_ventadocdetalle_Grabar. Errors are shown here and leave wgrabado
    ''' False, so ButtonGrabar_Click stops before the state and accounting updates.
    ''' </summary>
    Private Sub Grabar()

        wgrabado = False

        Try

            Abre_Coneccion()

            Dim sqlc As New SqlCommand("TORVEREX_ventadocdetalle_Grabar", Conn)
            sqlc.CommandType = CommandType.StoredProcedure

            Dim paramidfolcab As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
            paramidfolcab.Value = Val(TxtIdDetalle.Text)
            sqlc.Parameters.Add(paramidfolcab)

            Dim paramidfol As New SqlParameter("@idcabeza", SqlDbType.BigInt)
            paramidfol.Value = Val(TxtIdCabeza.Text)
            sqlc.Parameters.Add(paramidfol)

            Dim paramidrec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            ' Fields this screen has no box for are sent as empty strings or 0.
            paramidrec.Value = ""
            sqlc.Parameters.Add(paramidrec)

            Dim paramid As New SqlParameter("@idguia", SqlDbType.BigInt)
            paramid.Value = Val(TxtIdGuia.Text)
            sqlc.Parameters.Add(paramid)

            Dim paramno As New SqlParameter("@nombre", SqlDbType.VarChar, 50)
            paramno.Value = TxtNombre.Text
            sqlc.Parameters.Add(paramno)

            Dim paramunid As New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            paramunid.Value = ""
            sqlc.Parameters.Add(paramunid)

            Dim paramfac As New SqlParameter("@factor", SqlDbType.Money)
            paramfac.Value = 1
            sqlc.Parameters.Add(paramfac)

            Dim paramcan As New SqlParameter("@cantidad", SqlDbType.Money)
            paramcan.Value = CDbl(TxtCantidad.Text)
            sqlc.Parameters.Add(paramcan)

            Dim parampr As New SqlParameter("@preciomoneda", SqlDbType.Money)
            parampr.Value = CDbl(TxtPrecioMoneda.Text)
            sqlc.Parameters.Add(parampr)

            Dim parampr2 As New SqlParameter("@precio", SqlDbType.Money)
            parampr2.Value = CDbl(TxtPrecio.Text)
            sqlc.Parameters.Add(parampr2)

            Dim paramdes As New SqlParameter("@descdet", SqlDbType.Money)
            paramdes.Value = CDbl(TxtDescDet.Text)
            sqlc.Parameters.Add(paramdes)

            Dim paramsub As New SqlParameter("@subtot", SqlDbType.Money)
            ' xtipodoc was taken from aTipoDoc(29) at load; when they still match, subtotal and
            ' tax value go with decimals, otherwise CInt rounds them to whole numbers.
            LlenaVariables_TipoDoc(xtipodoc.Trim)
            paramsub.Value = IIf(xtipodoc = aTipoDoc(29), CDbl(TxtSubTot.Text), CInt(TxtSubTot.Text))
            sqlc.Parameters.Add(paramsub)

            Dim paramnotas As New SqlParameter("@notas", SqlDbType.VarChar, 60)
            paramnotas.Value = TxtNotas.Text
            sqlc.Parameters.Add(paramnotas)

            Dim paramcon As New SqlParameter("@constock", SqlDbType.VarChar, 2)
            paramcon.Value = ComboConStock.Text
            sqlc.Parameters.Add(paramcon)

            Dim paramcod As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            paramcod.Value = ""
            sqlc.Parameters.Add(paramcod)

            Dim paramlote As New SqlParameter("@partida", SqlDbType.VarChar, 15)
            paramlote.Value = ""
            sqlc.Parameters.Add(paramlote)

            Dim parampre As New SqlParameter("@iddet", SqlDbType.BigInt)
            parampre.Value = 0
            sqlc.Parameters.Add(parampre)

            Dim paramsubexe As New SqlParameter("@lineaexenta", SqlDbType.VarChar, 2)
            paramsubexe.Value = ComboLineaExenta.Text
            sqlc.Parameters.Add(paramsubexe)

            Dim parcresultado As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            parcresultado.Value = ""
            sqlc.Parameters.Add(parcresultado)

            Dim parccuentacontable As New SqlParameter("@cuentacontable", SqlDbType.VarChar, 20)
            parccuentacontable.Value = ""
            sqlc.Parameters.Add(parccuentacontable)

            Dim narticuloimpuestotipo As New SqlParameter("@impuestotipo", SqlDbType.VarChar, 10)
            narticuloimpuestotipo.Value = TxtImpuestoTipo.Text
            sqlc.Parameters.Add(narticuloimpuestotipo)

            Dim narticuloimpuestorecupera As New SqlParameter("@impuestorecupera", SqlDbType.VarChar, 2)
            narticuloimpuestorecupera.Value = ComboImpuestoRecupera.Text
            sqlc.Parameters.Add(narticuloimpuestorecupera)

            Dim narticuloimpuestoporc As New SqlParameter("@impuestoporc", SqlDbType.Money)
            narticuloimpuestoporc.Value = CDbl(TxtImpuestoPorc.Text)
            sqlc.Parameters.Add(narticuloimpuestoporc)

            Dim narticuloimpuestovalor As New SqlParameter("@impuestovalor", SqlDbType.Money)
            ' Same rounding choice as the subtotal: 234.57 is sent as 235 when the type differs.
            narticuloimpuestovalor.Value = IIf(xtipodoc = aTipoDoc(29), CDbl(TxtImpuestoValor.Text), CInt(TxtImpuestoValor.Text))
            sqlc.Parameters.Add(narticuloimpuestovalor)

            Dim narticuloimpuestocuenta As New SqlParameter("@impuestocuenta", SqlDbType.VarChar, 20)
            narticuloimpuestocuenta.Value = TxtImpuestoCuenta.Text
            sqlc.Parameters.Add(narticuloimpuestocuenta)

            Dim narticulototalcosto As New SqlParameter("@totalcosto", SqlDbType.Money)
            narticulototalcosto.Value = 0
            sqlc.Parameters.Add(narticulototalcosto)

            Dim parambodega As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            parambodega.Value = ""
            sqlc.Parameters.Add(parambodega)
            Dim paramtipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            paramtipodoc.Value = xtipodoc
            sqlc.Parameters.Add(paramtipodoc)
            Dim paramclasedoc As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            paramclasedoc.Value = wclasedoc
            sqlc.Parameters.Add(paramclasedoc)

            ' The procedure fills this output id, but nothing here reads it.
            Dim Paramidactual As New SqlParameter("@IdDetalleAct", SqlDbType.BigInt)
            Paramidactual.Direction = ParameterDirection.Output
            sqlc.Parameters.Add(Paramidactual)

            sqlc.ExecuteReader()

            Cierra_Coneccion()
            ' Reached only when the command ran without an exception, so wgrabado turns True only
            ' for a completed write.
            wgrabado = True
            MsgBox("Grabado Exitosamente")

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub Inicia_Usuario()

    End Sub

    ''' <summary>
    ''' Leaving the quantity, currency price or discount box recomputes price and subtotal, so the
    ''' saved subtotal follows the last edit.
    ''' </summary>
    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus

        Calcula()

    End Sub

    Private Sub TxtPrecioMoneda_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioMoneda.LostFocus

        Calcula()

    End Sub

    Private Sub TxtDescDet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescDet.LostFocus

        Calcula()

    End Sub

    Private Sub Calcula()

        Try

            ' Example: currency price 10.50 at wcambio 950 gives price 9,975.00. The subtotal then
            ' reads this rounded text back, not the unrounded product.
            TxtPrecio.Text = (CDbl(TxtPrecioMoneda.Text) * wcambio).ToString("N2")

            If xtipodoc = aTipoDoc(29) Then
                ' Subtotal is quantity times price less the discount percent: quantity 2, price
                ' 9,975.00 and discount 10 give 19,950 - 1,995 = 17,955.00. Both branches compute
                ' the same value.
                TxtSubTot.Text = ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) - (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100)).ToString("N2")
            Else
                TxtSubTot.Text = ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) - (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100)).ToString("N2")
            End If

        Catch ex As Exception

            ' A non-numeric box stops the computation at the first failing CDbl: with a bad
            ' currency price nothing changes, while with a bad quantity the price is updated and
            ' the subtotal is not.
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub ButtonAyudaImpuesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpuesto.Click

        Dim forma As New FormBImpEspecifico
        ' The shared globals are cleared first, so closing the picker without a choice leaves an
        ' empty type, an empty recovery flag, 0.00 percent and an empty account.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        forma.ShowDialog()
        TxtImpuestoTipo.Text = VELTEVIK_varstr1
        ComboImpuestoRecupera.Text = VELTEVIK_varstr2
        TxtImpuestoPorc.Text = VELTEVIK_varnum1.ToString("N2")

        If wtipodoc = aTipoDoc(17) Then
            ' For aTipoDoc(17) the tax is taken on the subtotal with decimals: 19% of 1,234.56 is
            ' 234.5664, shown as 234.57.
            TxtImpuestoValor.Text = (CDbl(TxtImpuestoPorc.Text) * CDbl(TxtSubTot.Text) / 100).ToString("N2")
        Else
            ' Other types round the subtotal first with CInt: 19% of 1,234.56 becomes 1235 x 19 /
            ' 100 = 234.65.
            TxtImpuestoValor.Text = (CDbl(TxtImpuestoPorc.Text) * CInt(TxtSubTot.Text) / 100).ToString("N2")
        End If

        TxtImpuestoCuenta.Text = VELTEVIK_varstr3

    End Sub

    Private Sub ButtonAyudaImpCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpCuenta.Click
        ' Both account pickers write the same box through VELTEVIK_varstr1, cleared first so a
        ' cancelled pick blanks the account.
        Dim forma As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        forma.ShowDialog()
        TxtImpuestoCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaImpCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaImpCuentaA.Click
        Dim forma As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        forma.ShowDialog()
        TxtImpuestoCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ComboConStock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboConStock.SelectedIndexChanged

        ' Changing the stock choice only re-derives the tax panel from the tax value; it has
        ' nothing to do with stock.
        Define_Paneles()

    End Sub

    Private Sub Define_Paneles()

        ' CInt rounds, so a tax value of 0.40 counts as 0 and hides the panel, while 0.60 rounds
        ' to 1 and shows it. An empty or non-numeric value goes to the else branch and shows the
        ' panel.
        If IsNumeric(TxtImpuestoValor.Text) AndAlso CInt(TxtImpuestoValor.Text) = 0 Then
            ComboConImpEspecifico.Text = "No"
            PanelImpuesto.Visible = False
        Else
            ComboConImpEspecifico.Text = "Si"
            PanelImpuesto.Visible = True
        End If

    End Sub

    Private Sub ComboConImpEspecifico_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboConImpEspecifico.SelectedIndexChanged

        ' Hiding the panel does not clear the tax boxes; Grabar still sends their values when the
        ' combo says "No".
        If ComboConImpEspecifico.Text = "No" Then
            PanelImpuesto.Visible = False
        Else
            PanelImpuesto.Visible = True
        End If

    End Sub

    Private Sub ComboImpuestoRecupera_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboImpuestoRecupera.LostFocus

        Verifica_Cuenta()

    End Sub

    ''' <summary>
    ''' Runs when the recovery combo loses focus and only when the special tax applies. It refills
    ''' the tax account, and a missing row blanks it.
    ''' </summary>
    Private Sub Verifica_Cuenta()

        Dim rs As SqlDataReader

        If ComboConImpEspecifico.Text = "Si" Then

            ' A recoverable tax takes the account stored for the chosen tax type.
            If ComboImpuestoRecupera.Text = "Si" Then

                Abre_Coneccion()

                Dim sqlc As New SqlCommand
                sqlc.CommandText = String.Format("exec TORVEREX_mimpespecifico_Editar @cliente,@empresa,@impuestotipo")
                sqlc.Connection = Conn
                sqlc.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
                sqlc.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
                sqlc.Parameters.AddWithValue("@impuestotipo", TxtImpuestoTipo.Text)
                rs = sqlc.ExecuteReader

                If rs.Read Then
                    TxtImpuestoCuenta.Text = IIf(System.DBNull.Value.Equals(rs.Item("Cuenta")), "", rs.Item("Cuenta"))
                Else
                    TxtImpuestoCuenta.Text = ""
                End If

                rs.Close()

                Cierra_Coneccion()

            Else

                Abre_Coneccion()

                Dim sqlc As New SqlCommand
                sqlc.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
                sqlc.Connection = Conn
                sqlc.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
                sqlc.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
                sqlc.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
                rs = sqlc.ExecuteReader

                If rs.Read Then
                    TxtImpuestoCuenta.Text = IIf(System.DBNull.Value.Equals(rs.Item("Cuenta")), "", rs.Item("Cuenta"))
                Else
                    TxtImpuestoCuenta.Text = ""
                End If

                rs.Close()

                Cierra_Coneccion()

            End If

        End If

    End Sub

    Private Sub BuscarGuia()

        Abre_Coneccion()
        ' The notes are filtered only by client, company, obra and period; the search boxes and
        ' date pickers set in Inicia_campos are not part of this query.
        Dim consulta As String = "TORVEREX_VentaDocCabeza_buscarGuiasPorFacturar " & "@cliente," & "@empresa," & "@obra"
        consulta = consulta & "," & "@idper"
        Dim dataadapter As New SqlDataAdapter(consulta, Conn)
        dataadapter.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        dataadapter.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        dataadapter.SelectCommand.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
        dataadapter.SelectCommand.Parameters.AddWithValue("@idper", IIf(widper <> 0, widper, 0))
        Dim bindingsr As New BindingSource
        Dim datatable As New DataTable
        Try
            ' If Fill fails, the error is shown and the binding source keeps no data, so the grid
            ' below is left empty.
            dataadapter.Fill(datatable)
            bindingsr.DataSource = datatable
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar1.DataSource = bindingsr.DataSource
        DGVBuscar1.Refresh()
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the id is not in the list, and then the scroll is skipped.
            Dim row As Integer = bindingsr.Find("IdCabeza", KeyBuscar)
            bindingsr.Position = row
            DGVBuscar1.DataSource = bindingsr
            If Not row < 0 Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = row
            End If
        End If

        ButtonEditar1.Enabled = True

    End Sub

    Private Sub seleccionar()

        Dim cantidad As Double = 0

        ' The globals are zeroed first, so with no selected cell the line gets note id 0, quantity
        ' 1 and price 0, and the save then stops at the note id check.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varnum3 = 0
        VELTEVIK_varnum4 = 0

        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected Then


                ' A note in another currency is refused before any box changes, because prices are
                ' converted with this header's rate only.
                If DGVBuscar1.Item("Moneda", DGVBuscar1.CurrentCell.RowIndex).Value <> wmoneda Then
                    MsgBox("Moneda del documento seleccionado NO coincide con moneda del documento actual.")
                    Exit Sub
                End If

                VELTEVIK_varnum1 = DGVBuscar1.Item("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value
                VELTEVIK_varnum2 = DGVBuscar1.Item("SaldoFactura", DGVBuscar1.CurrentCell.RowIndex).Value
                VELTEVIK_varnum3 = DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value
                TxtNombre.Text = "Facturacion Guía de Despacho Nro." & DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value & " Obra:" & VELTEVIK_Obra

            End If
        End If

        TxtIdGuia.Text = VELTEVIK_varnum1
        ' The whole open balance is billed as one unit: a SaldoFactura of 150.00 at rate 950 gives
        ' currency price 150.00, and price and subtotal of 142,500.00. Both branches below compute
        ' the same value.
        TxtCantidad.Text = CDbl(1).ToString("N4")
        TxtPrecioMoneda.Text = VELTEVIK_varnum2.ToString("N2")
        TxtPrecio.Text = (VELTEVIK_varnum2 * wcambio).ToString("N2")

        If wtipodoc = aTipoDoc(29) Then
            TxtSubTot.Text = (VELTEVIK_varnum2 * wcambio).ToString("N2")
        Else
            TxtSubTot.Text = (VELTEVIK_varnum2 * wcambio).ToString("N2")
        End If

    End Sub

    Private Sub ButtonSeleccionar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar1.Click
        seleccionar()

    End Sub

    Private Sub ButtonBuscar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar1.Click
        BuscarGuia()

    End Sub

    Private Sub DGVBuscar1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar1.CellContentClick
        ' A click on a cell's content selects that note at once, the same as the select button.
        seleccionar()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim forma As New FormAAyuda
        ' VELTEVIK_LlaveActual held the detail id at load. TxtIdDetalle already has it, so reusing the
        ' global for the help key does not change this screen.
        VELTEVIK_LlaveActual = "FormEVentaDocEdit1"
        forma.Show()
    End Sub
    ''' <summary>
    ''' Returns False when TORVEREX_DocumentosV_PorFacturar finds no row for the note.
    ''' </summary>
    Private Function Chequea_Saldo() As Boolean

        Dim resultado As Boolean = False

        Abre_Coneccion()

        Dim rs As SqlDataReader

        Dim sqlc As New SqlCommand
        sqlc.CommandText = String.Format("exec TORVEREX_DocumentosV_PorFacturar @cliente,@empresa,@obra,@idguia,@clasedoc")
        sqlc.Connection = Conn
        sqlc.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        sqlc.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        sqlc.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
        sqlc.Parameters.AddWithValue("@idguia", TxtIdGuia.Text)
        sqlc.Parameters.AddWithValue("@clasedoc", wclasedoc & "")
        rs = sqlc.ExecuteReader

        If rs.Read Then
            ' Open balance plus the subtotal this line had when loaded, minus the current subtotal,
            ' both subtotals divided by wcambio, must stay at or above -0.9. Example: balance 100,
            ' loaded 47,500, subtotal 142,500 at wcambio 950 gives 100 + 50 - 150 = 0, which passes.
            ' A rate of 0 makes the quotient infinite or NaN, and the check fails.
            If IIf(System.DBNull.Value.Equals(rs.Item("SaldoFactura")), 0, rs.Item("SaldoFactura")) + xvalor_ini / wcambio - CDbl(TxtSubTot.Text) / wcambio >= -0.9 Then
                resultado = True
            Else
                resultado = False
            End If
        Else
            ' With no row for the note the result is False, so ButtonGrabar_Click shows the
            ' exceeded-balance message even when the note simply was not found.
            resultado = False
        End If

        rs.Close()

        Cierra_Coneccion()

        Return resultado

    End Function

End Class
