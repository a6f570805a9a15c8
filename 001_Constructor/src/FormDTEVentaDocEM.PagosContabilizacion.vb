' Keeps a sales document form in step with its database: it totals line discounts, recomputes the
' document totals, and opens the dialogs for accounting, references, detail lines and payments. It
' can also delete payments, preview and send the document, and print it through a Crystal report.
' Keys pass to each dialog through the shared VELTEVIK_* globals, which are set just before
' ShowDialog. The WModif_Detalle flag is read afterwards to log a note with Graba_Notas, then
' cleared. Most actions then call Suma, Llena_Campos, Llena_Detalle and, for payments, Llena_Pagos
' so the form matches the database. Option Compare Text makes string comparisons case-insensitive,
' so "chile" equals "Chile".
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums Descuentomonto over every detail row of the header in VELTEVIK_IdLibroCabeza. The
    ''' isnull wrapper turns a header with no rows into 0 instead of NULL.
    ''' </summary>
    Private Sub Suma_Descuentos()
        Dim sqlRec As String = "select isnull(sum(Descuentomonto),0) SumaDESC  from FE_DocDetalle  where IdDTECabeza = @IdDTECabeza"
        Abre_Coneccion(False)
        Dim cmd_recs As New SqlCommand
        cmd_recs.CommandText = String.Format(sqlRec)
        cmd_recs.Connection = Conn
        cmd_recs.Parameters.AddWithValue("@IdDTECabeza", VELTEVIK_IdLibroCabeza)
        Dim reader As SqlDataReader = cmd_recs.ExecuteReader
        If reader.Read = True Then
            txt_descuento.Text = IIf(IsDBNull(reader("SumaDESC")), 0, reader("SumaDESC"))
        Else
            txt_descuento.Text = 0
        End If
        If IsNumeric(txt_descuento.Text) Then
            ' Shown with VELTEVIK_DecimalesMoneda decimals. For example, "N2" shows 1234.5 with two
            ' decimals and group separators for the current culture.
            txt_descuento.Text = CDbl(txt_descuento.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        End If

        ' The reader is closed before Cierra_Coneccion so the shared connection is not released
        ' with an open reader on it.
        reader.Close()
        Cierra_Coneccion()
    End Sub


    ''' <summary>
    ''' With n = 1 the IVA is first derived from the current total, treated as tax-inclusive. Any
    ''' other n keeps the IVA already typed. The total is then rebuilt from the parts and every
    ''' amount field is reformatted.
    ''' </summary>
    Private Sub Calcula_Totales(ByVal n As Integer)
        ' Non-numeric fields are replaced by 0 so the CDbl calls below do not throw. TxtTotal and
        ' TxtSuma are not checked here, so they must already hold numbers.
        If Not IsNumeric(TxtNeto.Text) Then TxtNeto.Text = 0
        If Not IsNumeric(TxtExento.Text) Then TxtExento.Text = 0
        If Not IsNumeric(TxtEspecifico.Text) Then TxtEspecifico.Text = 0
        If Not IsNumeric(TxtIva.Text) Then TxtIva.Text = 0
        If Not IsNumeric(TxtIvaRet.Text) Then TxtIvaRet.Text = 0
        If Not IsNumeric(txtcredconst.Text) Then txtcredconst.Text = 0

        If n = 1 Then
            ' The IVA option is read as a percentage. Example: option 19 and total 119 give 119 -
            ' 119 / 1.19 = 119 - 100 = 19.
            Dim PorcIvaLocal As Double = CDbl(Lee_Opciones("IVA"))
            TxtIva.Text = (CDbl(TxtTotal.Text) - CDbl(TxtTotal.Text) / (1 + PorcIvaLocal / 100)).ToString("N" & VELTEVIK_DecimalesMoneda)
        End If

        ' Total = neto + exento + iva + especifico - ivaret, rounded to two decimals, minus the
        ' credit also rounded to two decimals. Example: 100 + 0 + 19 + 0 - 0 = 119, minus credit 5
        ' gives 114. The "N2" text carries group separators, which CDbl reads back under the same
        ' culture.
        TxtTotal.Text = CDbl(CDbl(CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtIva.Text) + CDbl(TxtEspecifico.Text) - CDbl(TxtIvaRet.Text)).ToString("N2")) - CDbl(CDbl(txtcredconst.Text).ToString("N2"))

        ' TxtSuma is only reformatted here; its value is not computed in this method.
        TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtExento.Text = CDbl(TxtExento.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtIva.Text = CDbl(TxtIva.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        txtcredconst.Text = CDbl(txtcredconst.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
    End Sub

    ''' <summary>
    ''' Leaving the credit field recomputes the total with the IVA as typed, because n is 0.
    ''' </summary>
    Private Sub txtcredconst_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcredconst.LostFocus
        Calcula_Totales(0)
    End Sub
    ''' <summary>
    ''' Picks the accounting form by country. Because of Option Compare Text, any capitalisation of
    ''' "Chile" selects FormEContDoc2.
    ''' </summary>
    Private Sub ButtonVerContab_Click(sender As Object, e As EventArgs) Handles ButtonVerContab.Click

        Dim Formularioabrir2 As New Form
        If VELTEVIK_Pais <> "Chile" Then
            Formularioabrir2 = FormEContDoc2M
        Else
            Formularioabrir2 = FormEContDoc2
        End If

        Dim ModuloOrigen As String = "Venta"
        ' A document with no accounting id whose DTE state is not the first state is exported
        ' first. This may fill TxtIdLibroCabeza before the check below.
        If (Val(TxtIdLibroCabeza.Text) = 0 And (TxtEstadoDTE.Text <> aEstadoDTE(0))) Then
            EXPORTA_CONTABILIDAD()
        End If
        ' CDbl throws on non-numeric text, unlike Val above, so TxtIdLibroCabeza must hold a
        ' number here.
        If Not (CDbl(TxtIdLibroCabeza.Text) = 0) Then
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = TxtIdLibroCabeza.Text
            If ComboTipoDoc.SelectedValue.ToString().Trim() = "07" Or ComboTipoDoc.SelectedValue.ToString().Trim() = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString().Trim() = "NCE-64" Then
                ModuloOrigen = "Ventas"
            Else
                ModuloOrigen = "Ventas"
            End If
            VELTEVIK_LlaveActual2 = ModuloOrigen
            Formularioabrir2.ShowDialog()
        Else
            MsgBox("DTE no ha sido Creada en Libro de Contablidad.")
        End If
        ' The label is refreshed after the dialog or export, so it shows whether an accounting id
        ' now exists.
        If Val(TxtIdLibroCabeza.Text) = 0 Then
            LblCont.Text = "Documento sin Contabilización"
        Else
            LblCont.Text = ""
        End If
    End Sub

    Private Sub ComboTipoDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTipoDoc.SelectedIndexChanged
        ' Inicia_campos2 runs on every type change, before the checks below.
        Inicia_campos2()
        ' With no type chosen (the list just filled, or cleared) there is nothing to check.
        If IsNothing(ComboTipoDoc.SelectedValue) Then Exit Sub

        Try
            ' Only types "07" and "08" on a document not yet saved (header id 0) open the
            ' reference dialog. At most one reference row is allowed.
            If (ComboTipoDoc.SelectedValue.ToString() = "07" Or ComboTipoDoc.SelectedValue.ToString() = "08") And Val(VELTEVIK_IdLibroCabeza) = 0 Then
                If Dgvref.RowCount > 0 Then
                    MsgBox("Solo se permite Una Referencia asociada a " & ComboTipoDoc.Text)
                    Exit Sub
                End If
                Dim FormLibroCompraRefM As New FormDTEVentaDocERefM
                ' These globals are the dialog's inputs: a new record, zeroed keys, and the chosen
                ' type code in VELTEVIK_LlaveActual3.
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = 0
                VELTEVIK_LlaveActual3 = ComboTipoDoc.SelectedValue.ToString()
                FormLibroCompraRefM.ShowDialog()
                ' VELTEVIK_LlaveActual2 was set to 0 before the dialog opened, so a value above 0 here
                ' means the dialog stored a new header id.
                If Val(VELTEVIK_LlaveActual2) > 0 Then
                    VELTEVIK_IdLibroCabeza = VELTEVIK_LlaveActual2
                    Activa_Campos(3)
                End If
                ' Totals and fields are reloaded even when the dialog created no header.
                Suma()
                Llena_Campos()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the edit dialog for the selected detail line. Its id also goes into KeyBuscar so the
    ''' row can be found again after the reload.
    ''' </summary>
    Private Sub DGVRecursos_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick
        Dim RecursosLC As New FormDTEVentaDocEEditM
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                ' The dialog receives both the document header id and the accounting id from
                ' TxtIdLibroCabeza.
                VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
                VELTEVIK_LlaveActual3 = TxtIdLibroCabeza.Text
                VELTEVIK_LlaveActual8 = aComboTipoUsoRec(1)
                RecursosLC.ShowDialog()
                ' When WModif_Detalle is true after the dialog, a note is logged. The flag is
                ' cleared so the next dialog starts from False.
                If WModif_Detalle = True Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Recursos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                ' Totals, fields and lines are reloaded whether or not anything changed.
                Suma()
                Llena_Campos()
                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub DTPFechaDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFechaDoc.TextChanged
        ' Copying the issue date into the due date fires DTPFechaVence_TextChanged; equal dates
        ' pass its check.
        DTPFechaVence.Value = DTPFechaDoc.Value

    End Sub

    Private Sub DTPFechaVence_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFechaVence.TextChanged
        ' Only the date parts are compared, so the time of day is ignored. A due date earlier than
        ' the issue date is reset to the issue date.
        If DTPFechaVence.Value.Date < DTPFechaDoc.Value.Date Then
            MsgBox("Fecha de Vencimiento no puede ser menor a Fecha de Emision")
            DTPFechaVence.Value = DTPFechaDoc.Value
        End If
    End Sub
#Region "pagos"
    ''' <summary>
    ''' Loads the payments of the current header through the stored procedure, passing the literal
    ''' 'Dt' as its last argument. It binds them to DGVPago and reselects the payment whose id is in
    ''' KeyBuscar.
    ''' </summary>
    Private Sub Llena_Pagos()
        Abre_Coneccion(False)
        Dim Consulta As String = "exec TORVEREX_FEVentaPago_buscar @Cliente,@Empresa,@IdLibroCabeza,'Dt'"

        Dim SDA As New SqlDataAdapter(Consulta, Conn)
        SDA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        SDA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        SDA.SelectCommand.Parameters.AddWithValue("@IdLibroCabeza", VELTEVIK_IdLibroCabeza & "")
        Dim BS As New BindingSource
        Dim tabla As New DataTable
        SDA.Fill(tabla)
        BS.DataSource = tabla

        ' The grid is bound to the table directly. It is rebound to the BindingSource only when a
        ' row must be reselected, so Position has an effect.
        DGVPago.DataSource = BS.DataSource

        Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            Dim fila As Integer
            ' BindingSource.Find returns -1 when no row has that IdDTEDetalle1. The scroll below
            ' is skipped in that case.
            fila = BS.Find("IdDTEDetalle1", KeyBuscar)
            BS.Position = fila
            DGVPago.DataSource = BS
            If Not fila < 0 Then
                DGVPago.FirstDisplayedScrollingRowIndex = fila
            End If
        End If
    End Sub

    Private Sub ButtonNuevoPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoPago.Click
        Nuevo_Pago()
    End Sub

    ''' <summary>
    ''' Payments can be added only once the header is saved (id above 0). Otherwise the call does
    ''' nothing.
    ''' </summary>
    Private Sub Nuevo_Pago()
        If Val(VELTEVIK_IdLibroCabeza) > 0 Then
            Dim PagosM As New FormDTEVentaPagoE
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            ' A zero key with "Doc" in VELTEVIK_LlaveActual2 and the header id in VELTEVIK_varnum1
            ' ask the dialog for a new payment on this document.
            VELTEVIK_LlaveActual2 = "Doc"
            VELTEVIK_varnum1 = Val(VELTEVIK_IdLibroCabeza)
            ' The document total is passed to the payment dialog through VELTEVIK_varnum2.
            VELTEVIK_varnum2 = CDbl(TxtTotal.Text)
            PagosM.ShowDialog()

            If WModif_Detalle = True Then
                Graba_Notas("Pago", Val(VELTEVIK_IdLibroCabeza), "Registra.Pago.", "Registra Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                WModif_Detalle = False
            End If
            ' The reloads run whether or not a payment was saved.
            Suma()
            Llena_Campos()
            Llena_Detalle()
            Llena_Pagos()
        End If
    End Sub

    ''' <summary>
    ''' Same dialog as Nuevo_Pago, but in edit mode with the selected payment's id. The id also goes
    ''' to KeyBuscar so Llena_Pagos reselects that row.
    ''' </summary>
    Private Sub ButtonEditarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarPago.Click
        Dim PagoLC As New FormDTEVentaPagoE

        If Not IsNothing(DGVPago.CurrentCell) Then
            If DGVPago.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVPago.Item("IdDTEDetalle1", DGVPago.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "Doc"
                KeyBuscar = DGVPago.Item("IdDTEDetalle1", DGVPago.CurrentCell.RowIndex).Value
                PagoLC.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas("Pago", Val(VELTEVIK_IdLibroCabeza), "Modif.Pago", "Modifica Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
                Llena_Campos()
                Llena_Detalle()
                Llena_Pagos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonEliminarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarPago.Click
        ' Deletion is refused while the approval state equals aEstadoAprobado(2).
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If Not IsNothing(DGVPago.CurrentCell) Then
            If DGVPago.CurrentCell.Selected Then

                ' The id is kept in KeyBuscar before the confirmation. Answering No leaves the
                ' grid and the database untouched.
                KeyBuscar = DGVPago.Item("IdDTEDetalle1", DGVPago.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub

                Abre_Coneccion(False)
                Dim COmm As New SqlCommand("TORVEREX_FEVentaPago_Eliminar", Conn)
                COmm.CommandType = CommandType.StoredProcedure
                Dim param1 As New SqlParameter("@IdDTEDetalle", SqlDbType.BigInt)
                param1.Value = DGVPago.Item("IdDTEDetalle1", DGVPago.CurrentCell.RowIndex).Value
                COmm.Parameters.Add(param1)
                Try
                    ' WModif_Detalle is set only when the procedure runs without an exception, so
                    ' the note below is logged only for a completed deletion.
                    COmm.ExecuteReader()
                    WModif_Detalle = True
                Catch s As Exception
                    MsgBox(s.ToString)
                End Try

                Cierra_Coneccion()
                If WModif_Detalle = True Then
                    Graba_Notas("Pagos", Val(VELTEVIK_IdLibroCabeza), "Modif.Pago.", "Elimina Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                ' All views are reloaded even after a failed deletion, so the grid matches the
                ' database.
                Suma()
                Llena_Campos()
                Llena_Detalle()
                Llena_Pagos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Preview needs a saved header, at least one detail row, and a DTE state other than indices 1,
    ''' 2 and 4.
    ''' </summary>
    Private Sub btn_dtevalidaver_Click(sender As Object, e As EventArgs) Handles btn_dtevalidaver.Click
        If Val(VELTEVIK_IdLibroCabeza = 0) Then
            MsgBox("No es posible Visualizar Documento. Debe Grabar")
            Exit Sub
        End If
        If DGVRecursos.Rows.Count = 0 Then
            MsgBox("No es posible Visualizar Documento. Debe Agregar Detalle")
            Exit Sub
        End If
        If TxtEstadoDTE.Text = aEstadoDTE(1) Or TxtEstadoDTE.Text = aEstadoDTE(2) Or TxtEstadoDTE.Text = aEstadoDTE(4) Then
            MsgBox("Solo Puede Previsualizar si el DTE esta Pendiente o Rechazada")
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim dte As String = ""
            Dim dtevalida As String = ""

            ' Build, validate and PDF run in sequence, each fed by the previous result. Any
            ' failure shows its message, restores the cursor and exits, so a later step never runs
            ' on missing output.
            Try
                dte = ClaseFacturador.contruirdte("0", VELTEVIK_IdLibroCabeza)
            Catch ex As Exception
                MsgBox("Datos de Documento Incorrecto Revise sus Datos : " & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Try
                dtevalida = ClaseFacturador.DTE_validar(dte)
            Catch ex As Exception
                MsgBox("No es posible Validar Documento Revise sus datos: " & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Try
                ClaseFacturador.GeneraPDF("", "", 0, dtevalida, 1, True, TxtDescripcion.Text.Trim)
            Catch ex As Exception
                MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            Me.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' First writes TxtNroDoc into the Folio of the header matching client, company and id, and
    ''' into NroDoc through GRABAR_CAMPO when TxtIdCabeza is set. Then it marks the DTE with state
    ''' aEstadoDTE(2) and may export to accounting.
    ''' </summary>
    Public Sub Contabilizar()
        If Val(VELTEVIK_IdLibroCabeza = 0) Then
            MsgBox("No es posible Validar Documento. Debe Grabar")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Abre_Coneccion(False)
            Dim CMD7 As New SqlCommand
            CMD7.CommandText = String.Format("update FE_DocCabeza set Folio = @Folio where cliente = @Cliente and  empresa = @Empresa and iddtecabeza = @IdDTECabeza")
            CMD7.Connection = Conn
            CMD7.Parameters.AddWithValue("@Folio", TxtNroDoc.Text)
            CMD7.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD7.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD7.Parameters.AddWithValue("@IdDTECabeza", VELTEVIK_IdLibroCabeza)
            CMD7.ExecuteNonQuery()
            Cierra_Coneccion()
            If Val(TxtIdCabeza.Text) <> 0 Then
                GRABAR_CAMPO("NroDoc", TxtNroDoc.Text, TxtIdCabeza.Text)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
            Exit Sub
        End Try


        ' A document still in the first state is reinitialised and refilled from the database
        ' before its state changes.
        If TxtEstadoDTE.Text = aEstadoDTE(0) Then

            Inicia_campos()
            Llena_Campos()
            Activa_Campos(3)

        End If

        ' The outer Finally restores the cursor on every exit, including the Exit Sub calls in the
        ' inner Catch and Else.
        Try
            Try
                Dim msg37652 As String
                msg37652 = "434"
                If msg37652.Length > 0 Then
                    'ok
                    ClaseFacturador.Actualiza_EstadoDTE(aEstadoDTE(2), msg37652, VELTEVIK_IdLibroCabeza)

                    TxtEstadoDTE.Text = aEstadoDTE(2)
                    Activa_Campos(3)
                    btn_verificasii.Enabled = True
                    btn_dtevalidaver.Enabled = False
                    MsgBox("DTE Enviado a contabilidad")

                Else
                    MsgBox("No se pudo Completar el Proceso de Envio , Intente Nuevamente - COD:" & msg37652)
                    Exit Sub
                End If

            Catch ex As Exception
                MsgBox("No es posible generar Documento Revise sus datos: " & ex.Message)
                Exit Sub

            End Try

        Finally
            Me.Cursor = Cursors.Default
        End Try


        ' Export to accounting happens only when neither TxtIdLibroCabeza nor TxtIdCabeza holds an
        ' id and the state is no longer the first one.
        If Val(TxtIdLibroCabeza.Text) = 0 And TxtEstadoDTE.Text <> aEstadoDTE(0) And Val(TxtIdCabeza.Text) = 0 Then
            EXPORTA_CONTABILIDAD()
        End If

    End Sub
    Private Sub btn_dtetimbrar_Click(sender As Object, e As EventArgs) Handles btn_dtetimbrar.Click
        Me.Contabilizar()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles imprimirdte.Click
        ' Printing needs a non-zero document number, which Contabilizar writes as the folio.
        If Val(TxtNroDoc.Text) = 0 Then
            MsgBox("No es posible Imprimir Documento Sin Enviar a SII")
            Exit Sub
        End If
        Try
            Dim crInformeTabla As CrystalDecisions.CrystalReports.Engine.Table
            Dim crRep As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim InfForm As New FormInformes

            Dim ruta As String
            ' The report file is read from the folder in VELTEVIK_RutaInformes.
            ruta = VELTEVIK_RutaInformes & "\FacturaDTEPeru.rpt"
            crRep.Load(ruta)
            crRep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave,
             VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim crCnInfo As New CrystalDecisions.Shared.ConnectionInfo
            Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
            ' Each report table is pointed at the current connection and at
            ' VELTEVIK_Conn_bdatos.dbo.<table>, so the report reads this database rather than the one
            ' stored in the .rpt file.
            For Each crInformeTabla In crRep.Database.Tables
                With crCnInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                crtableLogoninfo = crInformeTabla.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crCnInfo
                crInformeTabla.ApplyLogOnInfo(crtableLogoninfo)
                crInformeTabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                crInformeTabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & crInformeTabla.Name
            Next

            ' The report's parameters identify the document. @Folio and @NroDoc both receive
            ' TxtNroDoc, and @Id_Cabeza receives TxtIdDTECabeza.
            crRep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            crRep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            crRep.SetParameterValue("@Folio", TxtNroDoc.Text)
            crRep.SetParameterValue("@Id_Cabeza", TxtIdDTECabeza.Text)
            crRep.SetParameterValue("@NroDoc", TxtNroDoc.Text)


            InfForm.CrystalReportViewer1.ReportSource = crRep
            InfForm.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
End Class
