' Handles the exchange-rate and related lookups of a purchase-document form. calcularcambio and
' Corrige_CambioAMonedaEmp call the same stored procedure for the document date, store the results
' in the shared fields parEmpresa, parDoc and CambioAMonedaEmp, and format them into the rate text
' boxes. A negative company rate opens PanelParidadDoc for manual entry, and
' BtnParidadAceptar_Click then divides by the parEmpresa left by the last lookup. Every database
' routine here opens the shared Conn first and closes it afterwards, and Option Compare Text makes
' the string comparisons below case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormECompraDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog gets the action, line key and header id only through the shared VELTEVIK_ fields,
    ''' so they are set before ShowDialog. Afterwards, if the document is in the aEstadoAprobado(1)
    ''' state, it is reset to aEstadoAprobado(0), its approvers are deleted and the state is saved,
    ''' whatever the dialog did.
    ''' </summary>
    Private Sub btnRepartirNV_Click(sender As System.Object, e As System.EventArgs) Handles btnRepartirNV.Click
        Dim vFormErepartirNotaVenta As New FormErepartirNotaVenta

        ' A missing current cell and an unselected one both give the same message.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                ' Val gives 0 when the header id box is empty or not numeric.
                VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
                vFormErepartirNotaVenta.ShowDialog()
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores(wtdoc, Val(TxtIdCabeza.Text))
                    GRABAR_CAMPO("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Joins every header whose idref is this header's id into one string. COALESCE drops the
    ''' separator before the first item, so two rows give "A/1 - B/2".
    ''' </summary>
    Private Sub Verifica_Centralizacion_NCr()
        Abre_Coneccion()
        Dim cmdC As New SqlCommand
        cmdC.CommandText = String.Format("DECLARE @valores VARCHAR(1000) " & _
                                         "SELECT @valores= COALESCE(@valores + ' - ', '') + TipoDoc + '/'+ ltrim(rtrim(NroDoc)) " & _
                                         "FROM compdoccabeza where idref=@IdRef " & _
                                         " select @valores as NroDoc")
        cmdC.Parameters.AddWithValue("@IdRef", TxtIdCabeza.Text)
        cmdC.Connection = Conn
        Dim drC As SqlDataReader = cmdC.ExecuteReader
        If drC.Read Then
            ' When no document references this header, @valores stays NULL, ToString gives an
            ' empty string, and the label is cleared.
            If Not (drC("NroDoc").ToString = "") Then
                LabelNCr.Text = "Doct. con Nota de Crédito: " & drC("NroDoc")
            Else
                LabelNCr.Text = ""
            End If
        Else
            LabelNCr.Text = ""
        End If
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Stores xano and xmes against the current header through the stored procedure. The reader is
    ''' opened only to run it and is closed at once. An error is shown in a message box, and Finally
    ''' still closes the connection.
    ''' </summary>
    Private Sub GrabarAnoMes(ByVal vTipoDoc As String)
        Try
            Abre_Coneccion()

            Dim cmdGrabarAnoMes As New SqlCommand("TORVEREX_compdoccabeza_GrabarAnoMes", Conn)
            cmdGrabarAnoMes.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds.
            cmdGrabarAnoMes.CommandTimeout = 15000

            Dim parIdCabeza As New SqlParameter("@IdCabeza", SqlDbType.BigInt)
            parIdCabeza.Value = Val(TxtIdCabeza.Text)
            cmdGrabarAnoMes.Parameters.Add(parIdCabeza)

            Dim parAno As New SqlParameter("@ano", SqlDbType.BigInt)
            parAno.Value = xano
            cmdGrabarAnoMes.Parameters.Add(parAno)

            Dim parMes As New SqlParameter("@mes", SqlDbType.BigInt)
            parMes.Value = xmes
            cmdGrabarAnoMes.Parameters.Add(parMes)

            Dim drBoleta As SqlDataReader = cmdGrabarAnoMes.ExecuteReader
            drBoleta.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' With no currency the rate is set to 1, no query runs and the other boxes are left as they
    ''' are.
    ''' </summary>
    Private Sub calcularcambio()
        If TxtMoneda.Text <> "" Then
            Abre_Coneccion()
            Dim oCmd As New SqlCommand
            oCmd.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha")
            oCmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            oCmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            oCmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            oCmd.Parameters.AddWithValue("@Fecha", CStr(DTPFechaDoc.Value))
            oCmd.Connection = Conn
            Dim odr As SqlDataReader = oCmd.ExecuteReader
            ' If no row comes back, the three shared fields keep the values of the previous
            ' lookup.
            If odr.Read Then
                parEmpresa = IIf(DBNull.Value.Equals(odr.Item("parEmpresa")), "", odr.Item("parEmpresa"))
                parDoc = IIf(DBNull.Value.Equals(odr.Item("parDoc")), "", odr.Item("parDoc"))
                ' The column is read as "CombioAMonedaEmp", as spelled in the query result.
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(odr.Item("CombioAMonedaEmp")), "", odr.Item("CombioAMonedaEmp"))
            End If
            odr.Close()
            Cierra_Coneccion()

            ' Val("") is 0, so an empty rate skips this branch and is caught by the IsNumeric
            ' test.
            If Val(CambioAMonedaEmp) < 0 Then
                TxtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True
            ElseIf Not IsNumeric(parDoc) OrElse Not IsNumeric(CambioAMonedaEmp) Then
                TxtParidad.Text = ""
                TxtCambio.Text = ""
                TxtCambioAMonedaEmp.Text = ""
            Else
                ' Each box is assigned and then reformatted in the current culture. A parDoc of
                ' 950.5 gives 950.50000000 here and 950.500000 in TxtParidad.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")

                TxtParidad.Text = CDbl(parDoc)
                TxtParidad.Text = CDbl(TxtParidad.Text).ToString("N6")

                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
            End If
        Else
            TxtCambio.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' Refreshes only the company rate, using the "Moneda" option instead of the document's
    ''' currency, and overwrites the shared CambioAMonedaEmp. The document type aTipoDoc(17) is
    ''' excluded, as in DTPFechaDoc_ValueChanged. A non-numeric result leaves the box unchanged.
    ''' </summary>
    Private Sub Corrige_CambioAMonedaEmp()
        Dim vMoneda As String = ""

        If ComboTipoDoc.Text <> aTipoDoc(17) Then
            vMoneda = Lee_Opciones("Moneda")
        Else
            Exit Sub
        End If

        Abre_Coneccion()
        Dim oCmd As New SqlCommand
        oCmd.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha")
        oCmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        oCmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        oCmd.Parameters.AddWithValue("@Moneda", vMoneda)
        oCmd.Parameters.AddWithValue("@Fecha", CStr(DTPFechaDoc.Value))
        oCmd.Connection = Conn
        Dim odr As SqlDataReader = oCmd.ExecuteReader
        If odr.Read Then
            CambioAMonedaEmp = IIf(DBNull.Value.Equals(odr.Item("CombioAMonedaEmp")), "", odr.Item("CombioAMonedaEmp"))
        End If
        odr.Close()
        Cierra_Coneccion()

        If IsNumeric(CambioAMonedaEmp) Then
            TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
            TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
        End If

    End Sub
    ''' <summary>
    ''' The panel stays open when either check fails and closes only after both boxes are filled.
    ''' </summary>
    Private Sub BtnParidadAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BtnParidadAceptar.Click
        If Not IsNumeric(TxtParidad.Text) Then
            MessageBox.Show("Ingrese valores numéricos")
            Exit Sub
        End If
        If Not IsNumeric(parEmpresa) OrElse CDbl(parEmpresa) = 0 Then
            MessageBox.Show("No existe paridad de la empresa para la fecha")
            Exit Sub
        End If

        ' parEmpresa comes from the last calcularcambio lookup, so that lookup must have run
        ' first. For example, a typed parity of 950,5 with parEmpresa 2 gives 475,25000000.
        TxtCambioAMonedaEmp.Text = (CDbl(TxtParidad.Text) / CDbl(parEmpresa)).ToString("N8")
        TxtCambio.Text = CDbl(TxtParidad.Text).ToString("N8")

        PanelParidadDoc.Visible = False
    End Sub

    Private Sub DTPFechaDoc_ValueChanged(sender As Object, e As System.EventArgs) Handles DTPFechaDoc.ValueChanged
        If ComboTipoDoc.Text <> aTipoDoc(17) Then
            calcularcambio()
        End If
    End Sub
    ''' <summary>
    ''' When the project's ControlCostosNV is "Si", btnRepartirNV is shown and ButtonRepartirLinea
    ''' hidden. NULL counts as "No", and if no row comes back the visibility is left unchanged.
    ''' </summary>
    Private Sub activa_panel()
        Abre_Coneccion()
        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.Read Then
            If IIf(DBNull.Value.Equals(dr.Item("ControlCostosNV")), "No", dr.Item("ControlCostosNV")) = "Si" Then
                ButtonRepartirLinea.Visible = False
                btnRepartirNV.Visible = True
            Else
                ButtonRepartirLinea.Visible = True
                btnRepartirNV.Visible = False
            End If
        End If
        dr.Close()

        Cierra_Coneccion()
    End Sub


End Class
