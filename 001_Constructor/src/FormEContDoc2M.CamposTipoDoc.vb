' Handles the side actions of the accounting-document form: picking a reference document, saving
' it, voiding the document, opening help, choosing a payment term, recomputing the payment date,
' opening the electronic document's PDF, filling the footer totals and resetting the fields when
' the document type changes. Helper dialogs exchange data through shared VELTEVIK_ globals: the
' caller resets the result globals, sets the key and action globals, shows the dialog modally and
' then reads the results back. VELTEVIK_LlaveActual is read as the current document id by saving,
' voiding and the footer sum, yet the reference, help and payment-term handlers overwrite it with
' other values. Option Compare Text makes string tests case-insensitive, so "No" and "NO" compare
' equal below.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.data.sqlclient
Partial Public Class FormEContDoc2M
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' FormBContDocRef reads its inputs from these shared VELTEVIK_ values and hands its choice back
    ''' through VELTEVIK_varnum1, VELTEVIK_varnum2 and VELTEVIK_varstr1. Resetting them first means a closed dialog
    ''' leaves 0, 0 and "" rather than an earlier selection.
    ''' </summary>
    Private Sub ButtonAyudaReferencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaReferencia.Click
        Dim f As New FormBContDocRef
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Buscar"
        ' The dialog receives the book type, the counterpart name and the fixed marker "DesdeNC"
        ' as its search inputs.
        VELTEVIK_LlaveActual = wtipolibro
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_LlaveActual3 = "DesdeNC"
        f.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so these lines read what it left in the
        ' globals; the numbers are converted to text on assignment.
        TxtIdLibroRef.Text = VELTEVIK_varnum1
        TxtNroRef.Text = VELTEVIK_varnum2
        TxtTipoRef.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonGrabarRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarRef.Click
        ' Val gives 0 for non-numeric text, so a header that has not been saved, or a key
        ' overwritten by a form name such as the help handler's, blocks the save.
        If Val(VELTEVIK_LlaveActual) = 0 Then
            MsgBox("Debe Grabar Dabecera de documento.")
        Else
            Grabar()
            MsgBox("Se grabó exitosamente documento de referencia.")
        End If
    End Sub

    Private Sub ButtonAnular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnular.Click
        ' Two separate period locks are checked before the confirmation prompt, and either one
        ' stops the void before any database work.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede anular")
            Exit Sub
        End If
        If booPeriodoLAuxiliar Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If
        ' The prompt only offers Yes and No, so any answer other than No carries on.
        If MsgBox("¿ Esta seguro de Anular ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            ' The stored procedure is run with the document id; its result set is not read, and
            ' ExecuteReader is used only to execute it.
            Abre_Coneccion(False)
            Dim micommand = New SqlCommand("TORVEREX_contlibrocabeza_Anular", Conn)
            micommand.CommandType = CommandType.StoredProcedure


            Dim paramproductoID As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            ' Val turns the key text into a Double, which the parameter then sends as a BigInt.
            paramproductoID.Value = Val(VELTEVIK_LlaveActual)
            micommand.Parameters.Add(paramproductoID)
            micommand.ExecuteReader()
            Cierra_Coneccion()

            ' The totals are zeroed and the state set to "Anulada" before Grabar runs, so anything
            ' Grabar reads from the form already reflects the void. If Grabar throws, the zeroed
            ' fields stay on screen because Llena_Campos is skipped.
            TxtTotalDoc.Text = 0
            TxtSuma.Text = 0
            TxtNeto.Text = 0
            TxtExento.Text = 0
            TxtIva.Text = 0
            TxtEspecifico.Text = 0
            TxtEspecificoRecu.Text = 0
            TxtIvaRet.Text = 0
            TxtTotal.Text = 0
            TxtIvaRecuperable.Text = 0
            txtTotalIvaPie.Text = 0
            TxtIvaUsoComun.Text = 0
            txtIvaNRMonto.Text = 0
            TxtIvaActivoFijo.Text = 0
            TxtCredConstruc.Text = 0
            TxtPorcIvaRet.Text = 0
            TxtEstadoCont.Text = "Anulada"
            ' Both the state change and the note are logged under "Libro Cont." with the document
            ' id; for type "FAC", number 120 and correlative 7 the note reads "Anula FAC Nº120
            ' NroCorr:7".
            Graba_Estados("Libro Cont.", Val(VELTEVIK_LlaveActual), "Estado", TxtEstadoCont.Text)
            Graba_Notas("Libro Cont.", Val(VELTEVIK_LlaveActual), "Anula", "Anula " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " NroCorr:" & TxtNroCorr.Text)

            Grabar()
            ' Llena_Campos reloads the form after saving, replacing the values that were zeroed by
            ' hand.
            Llena_Campos()

        Catch ex As Exception
            ' Any failure, including one from the stored procedure before the fields are zeroed,
            ' shows the full exception text and leaves the form as it was at that point.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The help form reads the calling form's name from the shared key. Because it opens
        ' modeless, the key keeps this name afterwards, so Val of it gives 0 until the document is
        ' loaded again.
        VELTEVIK_LlaveActual = "FormEContDoc2M"
        f.Show()
    End Sub

    Private Sub ButtonAyudaFormaPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        ' VELTEVIK_varnum1 comes back as the number of due days for the chosen payment term. It was
        ' reset to 0 above, so a cancelled dialog computes the payment date with zero days.
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtFormaPago.Text = VELTEVIK_varstr1
        ' The days are held as a Single and passed with the issue-date text, the document date and
        ' the due date to CALCULA_FVENCE.
        Dim diasvenc As Single
        diasvenc = VELTEVIK_varnum1
        DTPFechaPago.Value = CALCULA_FVENCE(DTPFEmision.Text, DTPFechaDoc.Value, DTPFechaVence.Value, diasvenc)
    End Sub

    Private Sub DTPFechaVence_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFechaVence.LostFocus
        ' Leaving the due-date picker recalculates the payment date with zero days, unlike the
        ' issue-date handler, which looks the days up from the payment term.
        DTPFechaPago.Value = CALCULA_FVENCE(DTPFEmision.Text, DTPFechaDoc.Value, DTPFechaVence.Value, 0)
    End Sub

    Private Sub DTPFEmision_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFEmision.LostFocus
        Dim diasvenc As Single
        ' Dias_FVence turns the current payment-term text into its day count, so changing the
        ' issue date keeps the chosen term's offset.
        diasvenc = Dias_FVence(TxtFormaPago.Text)
        DTPFechaPago.Value = CALCULA_FVENCE(DTPFEmision.Text, DTPFechaDoc.Value, DTPFechaVence.Value, diasvenc)

    End Sub

    Private Sub btnverdte_Click(sender As Object, e As EventArgs) Handles btnverdte.Click
        Dim dt As New DataTable()
        ' The type description shown in the combo is converted to the electronic-document type
        ' code that the lookup expects.
        Dim Tipodte As String = ClaseFacturador.AURAobtener_TipoDocto(ComboTipoDoc.Text)
        Dim ND As String = TxtNroDoc.Text.Trim
        Dim RutE As String = TxtRut.Text.Trim
        Dim idifd As String = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Receptions are searched by type, number and RUT only; the other filters are passed
            ' empty.
            dt = ClaseFacturador.DTE_DAOObtenerRecepciones("", Tipodte, ND, RutE, "", "")
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                ' When several rows match, the loop keeps the id of the last row.
                For Each rec As DataRow In dt.Rows
                    idifd = rec.Item("id").ToString
                Next
            Else

                MsgBox("Documento no se encuentra Disponible")
                Return
            End If
            ' The PDF is fetched for the id found; the Finally block restores the cursor on every
            ' path, including the early Returns.
            ClaseFacturador.DescargarPDFGenerico(idifd, "")
        Catch ex As Exception
            MsgBox("No es Posible Ver Documento :" & ex.Message)
            Return
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ButtonAyudaImpuesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New FormBImpEspecifico
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Hides a fixed set of panels, labels and the recoverable-specific-tax box.
    ''' </summary>
    Private Sub Oculta()
        PanelIvas.Visible = False
        Label9.Visible = False
        Panel3.Visible = False
        Panel18.Visible = False
        Panel22.Visible = False
        TxtEspecificoRecu.Visible = False
        Label24.Visible = False
        PanelNoOcupados.Visible = False
        Panel46.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the footer from a summing procedure over the document's detail lines, keyed by client,
    ''' company and the current document id.
    ''' </summary>
    Private Sub LlenaPieForm()
        Abre_Coneccion(False)
        Dim micommand = New SqlCommand() 'aqui se crea el objeto micommand
        'sentencia sql a ejecutar
        micommand.CommandText = "exec TORVEREX_contlibrodetalleSum @Cliente,@Empresa,@IdLlave"
        micommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        micommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        micommand.Parameters.AddWithValue("@IdLlave", VELTEVIK_LlaveActual)

        'conexion establecida a usar
        micommand.Connection = Conn
        Dim dr As SqlDataReader = micommand.ExecuteReader()
        ' When no row comes back, the footer fields keep their previous text.
        If dr.Read Then
            ' DBNull becomes "0" so the CDec formatting below never receives an empty value. IIf
            ' evaluates both branches, which is harmless here because the column read has no side
            ' effect.
            txtSumaPie.Text = IIf(DBNull.Value.Equals(dr("SumasCab")), "0", dr("SumasCab"))
            txtDescuentoPie.Text = IIf(DBNull.Value.Equals(dr("SumDescuentos")), "0", dr("SumDescuentos"))
            txtAnticipoPie.Text = IIf(DBNull.Value.Equals(dr("SumAnticipo")), "0", dr("SumAnticipo"))
            txtSubTotalCompraPie.Text = IIf(DBNull.Value.Equals(dr("SumSubTotal")), "0", dr("SumSubTotal"))
            txtNetoPie.Text = IIf(DBNull.Value.Equals(dr("SumAfectos")), "0", dr("SumAfectos"))
            txtExentoPie.Text = IIf(DBNull.Value.Equals(dr("SumExentos")), "0", dr("SumExentos"))
            txtExento2Pie.Text = IIf(DBNull.Value.Equals(dr("SumExentos2")), "0", dr("SumExentos2"))
            txtEspecificoPie.Text = IIf(DBNull.Value.Equals(dr("SumEspecifico")), "0", dr("SumEspecifico"))

            txtEspecifico2Pie.Text = IIf(DBNull.Value.Equals(dr("SumEspecifico2")), "0", dr("SumEspecifico2"))

            txtTotalIvaPie.Text = IIf(DBNull.Value.Equals(dr("SumIGV")), "0", dr("SumIGV"))
            txtSubTotalPie.Text = IIf(DBNull.Value.Equals(dr("SubTotal")), "0", dr("SubTotal"))
            txtOtrosTributosPie.Text = IIf(DBNull.Value.Equals(dr("SumOtrosTrib")), "0", dr("SumOtrosTrib"))
            txtOtrosTributos2Pie.Text = IIf(DBNull.Value.Equals(dr("SumOtrosTrib2")), "0", dr("SumOtrosTrib2"))
            ' The "N" format groups thousands and rounds to VELTEVIK_DecimalesMoneda places. For
            ' example, 1234.5 with 2 decimals becomes "1,234.50", with separators taken from the
            ' current culture.
            txtSumaPie.Text = CDec(txtSumaPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtDescuentoPie.Text = CDec(txtDescuentoPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtAnticipoPie.Text = CDec(txtAnticipoPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtSubTotalCompraPie.Text = CDec(txtSubTotalCompraPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtNetoPie.Text = CDec(txtNetoPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtExentoPie.Text = CDec(txtExentoPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtExento2Pie.Text = CDec(txtExento2Pie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtEspecificoPie.Text = CDec(txtEspecificoPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtEspecifico2Pie.Text = CDec(txtEspecifico2Pie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtTotalIvaPie.Text = CDec(txtTotalIvaPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtSubTotalPie.Text = CDec(txtSubTotalPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtOtrosTributosPie.Text = CDec(txtOtrosTributosPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtOtrosTributos2Pie.Text = CDec(txtOtrosTributos2Pie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)

            ' These fields are not filled from the reader; they are only reformatted from their
            ' current text, so each must already hold numeric text or CDec throws.
            txtIvaPie.Text = CDec(txtIvaPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtCredConstPie.Text = CDec(txtCredConstPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtIvaPorcPie.Text = CDec(txtIvaPorcPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtIvaValorPie.Text = CDec(txtIvaValorPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtRetImpRentaPie.Text = CDec(txtRetImpRentaPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtTotalPie.Text = CDec(txtTotalPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtExentoComisionPie.Text = CDec(txtExentoComisionPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtNetoComisionPie.Text = CDec(txtNetoComisionPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            txtIvaComisionPie.Text = CDec(txtIvaComisionPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            TxtEspecificoRecuPie.Text = CDec(TxtEspecificoRecuPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            TxtImpuestoValorPie.Text = CDec(TxtImpuestoValorPie.Text).ToString("N" & VELTEVIK_DecimalesMoneda)

        End If
        ' The reader is closed so the shared connection can run the next command.
        dr.Close()

    End Sub

    ''' <summary>
    ''' Any change of document type resets the form for the new type.
    ''' </summary>
    Private Sub ComboTipoDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTipoDoc.SelectedIndexChanged
        Inicia_campos2()
    End Sub

    Private Sub Inicia_campos2()
        wtdoc = ""

        Label23.Visible = True

        ' SetATipoDoc loads objTipoDoc for the selected type from DTparDoc, and every flag test
        ' below reads from it.
        SetATipoDoc(DTparDoc, ComboTipoDoc.Text, objTipoDoc)
        Inicia_variables_VELTEVIK()
        '*** determina tipo aprobador
        If (objTipoDoc.ZLibro = "LC" And objTipoDoc.ZOperacion = "R") Or (objTipoDoc.ZLibro = "LCX") Then
            wtdoc = aTipoDocAprobadores(4)
        Else
            If objTipoDoc.ZLibro = "LCO" Then
                wtdoc = aTipoDocAprobadores(5)
            Else
                If objTipoDoc.ZLibro = "LH" Then
                    wtdoc = aTipoDocAprobadores(6)
                Else
                    wtdoc = aTipoDocAprobadores(3)

                End If
            End If
        End If
        ' The electronic-document button is hidden only when xEsFElect is "No"; any other value
        ' shows it.
        If xEsFElect = "No" Then
            btnverdte.Visible = False
        Else
            btnverdte.Visible = True
        End If
        ' The number box starts enabled, and the branches below only ever disable it, except for
        ' the retention block after the label.
        TxtNroDoc.Enabled = True

        If objTipoDoc.ZLibro = "LH" Then
        Else
            'libro iva 
            If objTipoDoc.ZLibro = "LCO" Then
                ' Inside this branch the repeated LCO test always holds, so an LCO type is locked
                ' when it has no VAT and the warehouse flag is "S".
                If objTipoDoc.ZLibro = "LCO" And objTipoDoc.ZIva = "No" And objTipoDoc.ZOpBodega = "S" Then
                    TxtNroDoc.Enabled = False
                End If

            Else
                'compras
                If objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZLibro = "LC" Then
                    'tipos con retención
                    GoTo sale
                Else
                    ' LCX types always have the number locked.
                    If objTipoDoc.ZLibro = "LCX" Then
                        'liquidaciones
                        TxtNroDoc.Enabled = False
                    Else
                        If objTipoDoc.ZLibro = "LCO" And objTipoDoc.ZIva = "NO" And objTipoDoc.ZOpBodega = "S" Then
                            TxtNroDoc.Enabled = False
                        End If
                    End If
                End If
            End If

        End If
sale:
        ' For LC types with retention this test decides TxtNroDoc.Enabled; other types keep the value
        ' set above. Such LC types are locked only when they also have the "Si" ZCDTE flag.
        If objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZLibro = "LC" Then
            TxtNroDoc.Enabled = False

        ElseIf objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZLibro = "LC" Then
            TxtNroDoc.Enabled = True
        End If
        ' The numeric-alias option runs last, so it re-enables the number box even after any of
        ' the locks above.
        If VELTEVIK_AliasDoc_Numerico1 = "Si" Then TxtNroDoc.Enabled = True

        ' The reference labels and boxes are shown only when the type's ZCReferencia flag is "Si".
        If objTipoDoc.ZCReferencia = "Si" Then
            Label17.Visible = True
            Label11.Visible = True
            TxtTipoRef.Visible = True
            TxtNroRef.Visible = True
        Else
            Label17.Visible = False
            Label11.Visible = False
            TxtTipoRef.Visible = False
            TxtNroRef.Visible = False

        End If
        ' The header is cleared for a new document: number and totals go to 0, text boxes are
        ' emptied, and all three dates take VELTEVIK_Fecha.
        TxtNroDoc.Text = 0
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtTotalDoc.Text = 0
        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtFormaPago.Text = ""
        ' Both state boxes start at entry 0 of their status arrays.
        TxtEstadoCont.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ' When the calendar option is "No", the issue date is hidden but still set to VELTEVIK_Fecha
        ' above, so the due-date calculation still gets a value.
        If Lee_Opciones("Calendario") = "No" Then
            DTPFEmision.Visible = False
            Label18.Visible = False
        Else
            DTPFEmision.Visible = True
            Label18.Visible = True
        End If

    End Sub

End Class
