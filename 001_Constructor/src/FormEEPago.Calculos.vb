' Works on a payment statement in the partial FormEEPago. Three lookups read amounts from the
' VerDevolucion procedures, and button handlers refresh the detail, print it through Crystal
' Reports, open the invoicing or linked document form, and reorder detail lines. Focus-loss
' handlers recompute the totals held in text boxes. Each database step opens the shared Conn with
' Abre_Coneccion and closes it with Cierra_Coneccion, and child forms get their keys through the
' VELTEVIK_ globals and KeyBuscar, which are set before ShowDialog. Rates fetched by
' calcularcambio stay in parEmpresa, parDoc and CambioAMonedaEmp for the manual parity button, and
' Option Compare Text makes string comparisons such as the approval checks case-insensitive.
Option Compare Text

Partial Public Class FormEEPago
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the Anticipo column of the first row from TORVEREX_epdocanticipos_VerDevolucion for
    ''' the current admin and statement ids, passed as the raw text of the two boxes. No row or a
    ''' NULL value yields 0.
    ''' </summary>
    Private Function Calcula_Anticipo() As Double
        Abre_Coneccion(False)
        Dim Comm3 As New SqlClient.SqlCommand
        Comm3.CommandText = "exec TORVEREX_epdocanticipos_VerDevolucion @IdEPAdmin, @IdEPCabeza"
        Comm3.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Comm3.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
        Comm3.Connection = Conn
        Dim Dr3 As SqlClient.SqlDataReader = Comm3.ExecuteReader
        If Dr3.Read Then
            ' IIf evaluates both branches before choosing, so the item is read either way. A
            ' DBNull becomes 0, and any other value is converted to Double on return.
            Calcula_Anticipo = IIf(Dr3.Item("Anticipo").Equals(System.DBNull.Value), 0, Dr3.Item("Anticipo"))
        Else
            Calcula_Anticipo = 0
        End If
        Dr3.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Follows the same pattern as Calcula_Anticipo but reads AcumDevolver from
    ''' TORVEREX_epadelantos_VerDevolucion. It returns 0 when there is no row or the value is NULL.
    ''' </summary>
    Private Function Calcula_Adelanto() As Double
        Abre_Coneccion(False)
        Dim Comm3 As New SqlClient.SqlCommand
        Comm3.CommandText = "exec TORVEREX_epadelantos_VerDevolucion @IdEPAdmin, @IdEPCabeza"
        Comm3.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Comm3.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
        Comm3.Connection = Conn
        Dim Dr3 As SqlClient.SqlDataReader = Comm3.ExecuteReader
        If Dr3.Read Then
            Calcula_Adelanto = IIf(Dr3.Item("AcumDevolver").Equals(System.DBNull.Value), 0, Dr3.Item("AcumDevolver"))
        Else
            Calcula_Adelanto = 0
        End If
        Dr3.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Follows the same pattern, reading SaldoRetEP from TORVEREX_epretenciones_VerDevolucion. It
    ''' returns 0 when there is no row or the value is NULL.
    ''' </summary>
    Private Function Calcula_Retencion() As Double
        Abre_Coneccion(False)
        Dim Comm3 As New SqlClient.SqlCommand
        Comm3.CommandText = "exec TORVEREX_epretenciones_VerDevolucion @IdEPAdmin, @IdEPCabeza"
        Comm3.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        Comm3.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
        Comm3.Connection = Conn
        Dim Dr3 As SqlClient.SqlDataReader = Comm3.ExecuteReader
        If Dr3.Read Then
            Calcula_Retencion = IIf(Dr3.Item("SaldoRetEP").Equals(System.DBNull.Value), 0, Dr3.Item("SaldoRetEP"))
        Else
            Calcula_Retencion = 0
        End If
        Dr3.Close()
        Cierra_Coneccion()
    End Function


    '----------------------------------------------------------
    ' Boton Actualizar
    '----------------------------------------------------------
    Private Sub ButtonActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizar.Click

        ' Only a statement whose xestadoaprob equals aEstadoAprobado(2) can be refreshed. Under
        ' Option Compare Text the match ignores case.
        If xestadoaprob <> aEstadoAprobado(2) Then
            MsgBox("Asignación debe estar aprobada.")
            Return
        End If

        ' The confirmation is asked only when detail lines already exist. A statement with no
        ' detail is refreshed without asking.
        If Chequea_ExisteDetalle() Then

            If MsgBox("Actualizar solo agrega los recursos nuevos incorporados a la asignacion. Para rectificar todo el E.Pago debe eliminar detalle existente. ¿ Desea Continuar ?", MsgBoxStyle.YesNo) = vbNo Then
                Return
            End If

        End If

        Try

            Abre_Coneccion(False)

            Dim Comm2 As New SqlClient.SqlCommand
            ' The header update runs before Llena_Detalle, so the reload shows whatever the server
            ' added for the new resources.
            Comm2.CommandText = "exec TORVEREX_epcabeza_Actualizar @Cliente, @Empresa, @IdEPCabeza"
            Comm2.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comm2.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comm2.Parameters.AddWithValue("@IdEPCabeza", Me.TxtIdEPCabeza.Text)
            Comm2.Connection = Conn
            Dim Dr2 As SqlClient.SqlDataReader = Comm2.ExecuteReader

            Cierra_Coneccion()

            Llena_Detalle()

            ' Once the detail has been refreshed, a statement in state 1 goes back to state 0.
            Reinicia_Aprobacion()

        Catch ex As Exception
            ' Any failure in the update, detail refresh or approval reset is shown with its full
            ' exception text. The steps after the failing one do not run.
            MsgBox(ex.ToString, 0, Nothing)
        End Try

    End Sub

    '--------------------------------------------------
    '  chequea si existe detalle del e.pago
    '--------------------------------------------------
    Private Function Chequea_ExisteDetalle() As Boolean

        ' Returns True when TORVEREX_epdetalle_buscar yields at least one row for the statement,
        ' judged from a single Read.
        Abre_Coneccion(False)

        Dim Comm3 As New SqlClient.SqlCommand
        Comm3.CommandText = "exec TORVEREX_epdetalle_buscar @IdEPCabeza"
        Comm3.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
        Comm3.Connection = Conn
        Dim dr As SqlClient.SqlDataReader = Comm3.ExecuteReader
        If dr.Read Then
            Chequea_ExisteDetalle = True
        Else
            Chequea_ExisteDetalle = False
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    '----------------------------------------------------------
    ' Boton Imprimir
    '----------------------------------------------------------
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        ' The layout file depends on the approval state and the country suffix. It falls back to
        ' the unsuffixed file when the suffixed one is missing.
        Dim myReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f31 As New FormInformes
        ' BuscaPpto runs before the report is built. If the work is not found it shows a message,
        ' and the report is still produced with IdPpto 0.
        Dim xIdPpto As Long = BuscaPpto()
        Dim xArchivo As String

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            ' The report name gets a country suffix from VELTEVIK_SiglaInternet with dots turned into
            ' underscores, so ".pe" becomes "Inf_EP_sPpto_pe.rpt". ".CL" gets no suffix. Approved
            ' statements use the CF layout.
            xArchivo = VELTEVIK_RutaInformes & "\" & "Inf_EP_sPptoCF" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        Else
            xArchivo = VELTEVIK_RutaInformes & "\" & "Inf_EP_sPpto" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        End If

        ' Fallback example: if Inf_EP_sPpto_pe.rpt does not exist, "_pe.rpt" is replaced by
        ' ".rpt", giving Inf_EP_sPpto.rpt.
        If Not System.IO.File.Exists(xArchivo) Then
            xArchivo = Replace(xArchivo, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If

        myReportDocument.Load(xArchivo)

        myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim MyTables As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        Dim MyTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Each table in the report is pointed at the configured server and database. Its Location
        ' is rewritten as database.dbo.table, so the report reads the current database. One
        ' ConnectionInfo object is reused for every table.
        For Each MyTables In myReportDocument.Database.Tables
            MyTableLogonInfo = MyTables.LogOnInfo
            With myConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            MyTableLogonInfo.ConnectionInfo = myConnectionInfo
            MyTables.ApplyLogOnInfo(MyTableLogonInfo)
            ' The password is set a second time, directly on the table's own LogOnInfo, after
            ' ApplyLogOnInfo has run.
            MyTables.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            MyTables.Location = VELTEVIK_Conn_bdatos & ".dbo." & MyTables.Name
        Next

        ' These names must match the parameters defined in the loaded .rpt file. The two ids go in
        ' as text and IdPpto as a Long.
        myReportDocument.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myReportDocument.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myReportDocument.SetParameterValue("@Obra", VELTEVIK_Obra)
        myReportDocument.SetParameterValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        myReportDocument.SetParameterValue("@IdEPCabeza", TxtIdEPCabeza.Text)
        myReportDocument.SetParameterValue("@IdPpto", xIdPpto)
        f31.CrystalReportViewer1.ReportSource = myReportDocument
        f31.ShowDialog()

    End Sub

    Private Function BuscaPpto() As Long

        ' Reads IdPptoTrabajo for the current client, company and work through
        ' TORVEREX_mobras_Editar. NULL gives 0, and a missing work gives 0 plus a message. In both
        ' branches the reader and connection are closed before any message box appears.
        Abre_Coneccion(False)

        Dim Comm3 As New SqlClient.SqlCommand
        Comm3.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        Comm3.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comm3.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comm3.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        Comm3.Connection = Conn
        Dim Dr3 As SqlClient.SqlDataReader = Comm3.ExecuteReader
        If Dr3.Read Then
            BuscaPpto = IIf(Dr3.Item("IdPptoTrabajo").Equals(System.DBNull.Value), 0, Dr3.Item("IdPptoTrabajo"))
            Dr3.Close()
            Cierra_Coneccion()
        Else
            BuscaPpto = 0
            Dr3.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
        End If

    End Function


    '--------------------------------------------------------------------
    '   Boton Actualiza Totales
    '--------------------------------------------------------------------
    Private Sub ButtonActualizaTotales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizaTotales.Click
        ' Recomputes the sums with Suma(0) and then reloads the fields. The Facturar handler calls
        ' Suma(1) instead.
        Suma(0)
        Llena_Campos()
    End Sub

    '--------------------------------------------------------------------------
    '   Actuliza Totales Algoritmo
    '--------------------------------------------------------------------------
    Private Sub Calcula_Totales(ByVal n)

        ' Recomputes net, VAT, total and amount to pay from the text boxes, each of which must
        ' hold text CDbl can parse. Example: Suma 1000, Descuento 100, Retencion 50 and Adelanto 0
        ' give Neto 850. With n = 1 and an Iva option of 19, IVA is 161.5. With RetencionIva 0,
        ' TotalEP is 1011.5, and Anticipo 200 leaves APagar 811.5.
        TxtNeto.Text = CDbl(TxtSuma.Text) - CDbl(TxtDescuento.Text) - CDbl(TxtRetencion.Text) - CDbl(TxtAdelanto.Text)

        ' With n = 1, VAT is recalculated as the Iva option percentage of net. Any other n keeps
        ' the VAT already in TxtIva.
        If n = 1 Then
            TxtIva.Text = (CDbl(TxtNeto.Text) * CDbl(Lee_Opciones("Iva")) / 100)
        End If

        TxtTotalEP.Text = CDbl(TxtNeto.Text) + CDbl(TxtIva.Text) - CDbl(TxtRetencionIva.Text)
        TxtAPagar.Text = CDbl(TxtTotalEP.Text) - CDbl(TxtAnticipo.Text)

        ' Formatting with two decimals and group separators happens only after every figure is
        ' computed. CDbl reads these strings back, in the same culture, on the next pass.
        TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N2")
        TxtIva.Text = CDbl(TxtIva.Text).ToString("N2")
        TxtTotalEP.Text = CDbl(TxtTotalEP.Text).ToString("N2")
        TxtAPagar.Text = CDbl(TxtAPagar.Text).ToString("N2")

    End Sub

    Private Sub TxtRetencion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRetencion.LostFocus
        ' Retention changes the net, so VAT is recalculated (n = 1).
        Calcula_Totales(1)
    End Sub

    Private Sub TxtAdelanto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAdelanto.LostFocus
        ' The adelanto amount changes the net, so VAT is recalculated here too.
        Calcula_Totales(1)
    End Sub
    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        ' Editing VAT recomputes with n = 0, so the typed VAT is kept instead of being overwritten
        ' from the option.
        Calcula_Totales(0)
    End Sub

    Private Sub TxtRetencionIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRetencionIva.LostFocus
        ' VAT retention only changes TotalEP and APagar, so the typed VAT is kept.
        Calcula_Totales(0)
    End Sub

    '------------------------------------------------
    ' boton Facturar    
    '------------------------------------------------
    Private Sub ButtonFacturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFacturar.Click

        Dim Dr2 As SqlClient.SqlDataReader
        ' xIDCABEZA stays 0 when no linked document row exists or its IdCabeza is NULL. That value
        ' decides between creating an invoice and opening the existing document. TipoDoc defaults
        ' to "0".
        Dim xIDCABEZA As Long = 0
        Dim xTipoDoc As String = ""

        Abre_Coneccion(False)

        Dim Comm2 As New SqlClient.SqlCommand
        Comm2.CommandText = "exec TORVEREX_compdoccabeza_Buscarep @IdEPCabeza"
        Comm2.Parameters.AddWithValue("@IdEPCabeza", Me.TxtIdEPCabeza.Text)
        Comm2.Connection = Conn
        Dr2 = Comm2.ExecuteReader
        If Dr2.Read Then
            xIDCABEZA = IIf(Dr2.Item("IdCabeza").Equals(System.DBNull.Value), 0, Dr2.Item("IdCabeza"))
            xTipoDoc = IIf(Dr2.Item("TipoDoc").Equals(System.DBNull.Value), "0", Dr2.Item("TipoDoc"))
        End If
        Dr2.Close()

        Cierra_Coneccion()

        If xIDCABEZA = 0 Then

            ' A new invoice requires an approved statement. Otherwise the sub returns before the
            ' state update and totals refresh.
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then

                Dim f1 As New FormEEPFacturar
                ' The VELTEVIK_ globals and KeyBuscar pass the keys to the dialog, so they must be set
                ' before ShowDialog.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Val(TxtIdEPCabeza.Text)
                KeyBuscar = Val(TxtIdEPCabeza.Text)
                VELTEVIK_LlaveActual2 = TxtMoneda.Text
                f1.ShowDialog()

            Else
                MsgBox("Primero debe aprobar Estado de Pago.")
                Return
            End If

        ElseIf xIDCABEZA <> 0 Then

            ' An existing document is opened by its own IdCabeza and TipoDoc, while KeyBuscar
            ' still carries the statement id.
            Dim f1 As New FormECompraDoc
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = xIDCABEZA
            VELTEVIK_LlaveActual2 = xTipoDoc
            KeyBuscar = Val(TxtIdEPCabeza.Text)
            f1.ShowDialog()

        End If

        'Actualiza el estado del docummento
        Abre_Coneccion(False)
        Dim Comm3 As New SqlClient.SqlCommand
        ' Runs after either dialog closes, whatever the user did in it. It records the user and
        ' the DTPDesde date, converted to text, as the 'EPago' document state.
        Comm3.CommandText = "exec TORVEREX_documentos_ActualizaEstadoCabeza @Cliente, @Empresa, 'EPago', @IdEPCabeza, @Usuario, @Fecha"
        Comm3.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comm3.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comm3.Parameters.AddWithValue("@IdEPCabeza", Val(TxtIdEPCabeza.Text))
        Comm3.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Comm3.Parameters.AddWithValue("@Fecha", CStr(DTPDesde.Value))
        Comm3.Connection = Conn
        Comm3.ExecuteNonQuery()
        Cierra_Coneccion()

        ' Reloads the figures so an invoice made in the dialog is reflected in the totals.
        Suma(1)
        Llena_Campos()

    End Sub

    '------------------------------------------------
    '  Boton Informes
    '------------------------------------------------
    Private Sub ButtonInformes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInformes.Click
        Dim f1 As New FormInfEPago
        ' The report form gets the admin id in VELTEVIK_LlaveActual and the statement id in
        ' VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual = TxtIdEPAdmin.Text
        VELTEVIK_LlaveActual2 = TxtIdEPCabeza.Text
        f1.ShowDialog()
    End Sub

    '--------------------------------------------------
    '   Grilla DofobleClick
    '--------------------------------------------------
    Private Sub Grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grilla.DoubleClick

        ' Editing a detail line is blocked on approved statements and on invoiced ones.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Return
        End If

        ' Val reads only the leading number of the text, so "1,500.00" reads as 1. Any nonzero
        ' leading value blocks the edit, while "0.00" or empty text lets it through.
        If Val(TxtTotalFacturado.Text) <> 0 Then
            MsgBox("Documento Facturado. Debe eliminar Factura para continuar.")
            Return
        End If

        EDITAR()

    End Sub

    '--------------------------------------------------------------------
    '  Boton Ayuda
    '--------------------------------------------------------------------
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Fa As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEEPago"
        ' Help opens non-modally, keyed by the form name.
        Fa.Show()
    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f1 As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12 'id opcion
        VELTEVIK_AccionActual = "Seleccionar"
        ' The picker opens modally in select mode, and the rate is recomputed for whatever
        ' currency it returns.
        f1.ShowDialog()
        ' The currency comes from VELTEVIK_varstr1, which the picker fills. It stays empty if nothing
        ' was selected.
        TxtMoneda.Text = VELTEVIK_varstr1
        calcularcambio()
    End Sub

    Private Sub calcularcambio()
        If TxtMoneda.Text <> "" Then
            ' Looks up the rates for TxtMoneda at the DTPHasta date. It stores parEmpresa, parDoc
            ' and CambioAMonedaEmp as strings in form fields that Button6 reads later.
            Abre_Coneccion(False)
            Dim Comm3 As New SqlClient.SqlCommand
            Comm3.CommandText = "exec TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha"
            Comm3.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comm3.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comm3.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            Comm3.Parameters.AddWithValue("@Fecha", CStr(DTPHasta.Value))
            Comm3.Connection = Conn
            Dim Dr3 As SqlClient.SqlDataReader = Comm3.ExecuteReader
            Dim xSinTasa As Boolean = False
            If Dr3.Read Then
                ' xSinTasa is True when parDoc or CombioAMonedaEmp is NULL. The column is read
                ' under that spelling, CombioAMonedaEmp, from the result set.
                xSinTasa = Dr3.Item("parDoc").Equals(System.DBNull.Value) Or Dr3.Item("CombioAMonedaEmp").Equals(System.DBNull.Value)
                parEmpresa = IIf(Dr3.Item("parEmpresa").Equals(System.DBNull.Value), "", Dr3.Item("parEmpresa"))
                parDoc = IIf(Dr3.Item("parDoc").Equals(System.DBNull.Value), "", Dr3.Item("parDoc"))
                CambioAMonedaEmp = IIf(Dr3.Item("CombioAMonedaEmp").Equals(System.DBNull.Value), "", Dr3.Item("CombioAMonedaEmp"))
            End If
            Dr3.Close()
            Cierra_Coneccion()
            ' A negative or missing rate sends the user to the manual parity panel. When no row comes back,
            ' parEmpresa, parDoc and CambioAMonedaEmp keep the values from the previous lookup.
            If xSinTasa OrElse Val(CambioAMonedaEmp) < 0 Then
                txtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True
            Else
                ' Converting with CDbl and then reformatting shows parDoc with 8 decimals in
                ' TxtCambio and 6 in txtParidad, while TxtCambioAMonedaEmp shows 10.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")
                txtParidad.Text = CDbl(parDoc)
                txtParidad.Text = CDbl(txtParidad.Text).ToString("N6")
                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
            End If
        Else
            ' With no currency chosen, the rate is 1. This also happens when the currency picker
            ' is cancelled, because VELTEVIK_varstr1 is cleared before the picker opens.
            TxtCambio.Text = 1
        End If

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Non-numeric input leaves the manual parity panel open.
        If IsNumeric(txtParidad.Text) = False Then
            MessageBox.Show("Ingrese valores numéricos")
            Return
        Else
            ' parEmpresa comes from the last calcularcambio lookup. Example: paridad 950 and
            ' parEmpresa "1" give 950.00000000 here, and TxtCambio shows 950.00000000 as well.
            TxtCambioAMonedaEmp.Text = (CDbl(txtParidad.Text) / CDbl(parEmpresa)).ToString("N8")
            TxtCambio.Text = CDbl(txtParidad.Text).ToString("N8")
            PanelParidadDoc.Visible = False
        End If
    End Sub

    Private Sub DTPHasta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPHasta.ValueChanged
        ' Each date change reruns the lookup, so the rate follows DTPHasta. With no currency
        ' chosen, it just resets TxtCambio to 1.
        calcularcambio()
    End Sub
    
    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click

        ' With no active row, only a message is shown and nothing is saved.
        If IsNothing(Grilla.ActiveRow) = False Then

            Try

                Abre_Coneccion(False)

                Dim Comm As New SqlClient.SqlCommand("TORVEREX_EPDetalle_GrabarOrden", Conn)
                Comm.CommandType = CommandType.StoredProcedure

                Dim param0 As New SqlClient.SqlParameter("@IdEPDetalle", SqlDbType.BigInt)
                param0.Value = Grilla.ActiveRow.Cells("IdEPDetalle").Value
                ' IdDetAntiguo keeps the id of the line being moved.
                IdDetAntiguo = Grilla.ActiveRow.Cells("IdEPDetalle").Value
                Comm.Parameters.Add(param0)

                Dim param1 As New SqlClient.SqlParameter("@orden", SqlDbType.BigInt)
                ' The row is saved with its order shifted by 3, so Orden 10 becomes 7, and
                ' TORVEREX_EPDetalle_Reordena then renumbers every line of the statement. The move
                ' therefore depends on the gaps that procedure leaves between lines.
                param1.Value = Val(Grilla.ActiveRow.Cells("Orden").Value.ToString) - 3
                Comm.Parameters.Add(param1)

                Comm.ExecuteNonQuery()

                ' The renumbering runs on the same open Conn, right after the order is saved and
                ' before the connection is closed.
                Comm = New SqlClient.SqlCommand
                Comm.CommandText = "exec TORVEREX_EPDetalle_Reordena @IdEPCabeza"
                Comm.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
                Comm.Connection = Conn
                Comm.ExecuteNonQuery()

                Cierra_Coneccion()

                ' KeyBuscar holds the moved line's id while Llena_Campos reloads the form.
                KeyBuscar = Grilla.ActiveRow.Cells("IdEPDetalle").Value
                Llena_Campos()

            Catch ex As Exception
                ' A failure in either procedure shows the full exception text and skips the
                ' reload.
                MsgBox(ex.ToString, 0, Nothing)
            End Try

        Else
            MsgBox("Debe seleccionar un registro.", MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click

        ' Mirrors ButtonUp, with the order shifted the other way before
        ' TORVEREX_EPDetalle_Reordena renumbers the lines.
        If IsNothing(Grilla.ActiveRow) = False Then

            Try

                Abre_Coneccion(False)

                Dim Comm As New SqlClient.SqlCommand("TORVEREX_EPDetalle_GrabarOrden", Conn)
                Comm.CommandType = CommandType.StoredProcedure

                Dim param0 As New SqlClient.SqlParameter("@IdEPDetalle", SqlDbType.BigInt)
                param0.Value = Grilla.ActiveRow.Cells("IdEPDetalle").Value
                IdDetAntiguo = Grilla.ActiveRow.Cells("IdEPDetalle").Value
                Comm.Parameters.Add(param0)

                Dim param1 As New SqlClient.SqlParameter("@orden", SqlDbType.BigInt)
                ' Orden 10 is saved as 13, placing the line past its lower neighbour before the
                ' renumbering.
                param1.Value = Val(Grilla.ActiveRow.Cells("Orden").Value.ToString) + 3
                Comm.Parameters.Add(param1)

                Comm.ExecuteNonQuery()

                Comm = New SqlClient.SqlCommand
                Comm.CommandText = "exec TORVEREX_EPDetalle_Reordena @IdEPCabeza"
                Comm.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
                Comm.Connection = Conn
                Comm.ExecuteNonQuery()

                Cierra_Coneccion()

                ' KeyBuscar carries the moved line's id into Llena_Campos, as in ButtonUp.
                KeyBuscar = Grilla.ActiveRow.Cells("IdEPDetalle").Value
                Llena_Campos()

            Catch ex As Exception
                MsgBox(ex.ToString, 0, Nothing)
            End Try

        Else
            ' The handler needs an active row, and with none it only shows this message.
            MsgBox("Debe seleccionar un registro.", MsgBoxStyle.OkOnly)
        End If


    End Sub

End Class
