' Runs the accounting-centralization and VAT side of the ledger-document form: it shows or creates
' the centralization for the current ledger header, checks totals, accounts and approval before
' centralizing, duplicates detail lines, and recomputes VAT fields as the user leaves them. Most
' database steps open the shared Conn with Abre_Coneccion, run one stored procedure or query, and
' close it with Cierra_Coneccion. Child forms get their inputs through VELTEVIK_ globals set just
' before ShowDialog, and some hand results back through the same globals, which are read after the
' dialog closes. Option Compare Text makes every string = and <> here case-insensitive, so checks
' such as "Anulada" or "Compras" ignore letter case.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the movement linked to this ledger header and opens it in FormEContMov. When no row
    ''' comes back, it reports that there is no centralization and puts the accounting state back to
    ''' aEstadoCont(0).
    ''' </summary>
    Private Sub ButtonVerCentralizacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles ButtonVerCentralizacion.Click
        ' vId stays 0 when no row is found or IdMovto is NULL, and 0 is what skips opening the
        ' movement form below.
        Dim vId As Int64 = 0
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_buscarmovto @IdLibroCabeza") 'Ejecuto una SP
        Cmd.Parameters.AddWithValue("@IdLibroCabeza", TxtIdLibroCabeza.Text)
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            ' A NULL IdMovto counts as no movement: vId stays 0, so the form does not open, and
            ' unlike the no-row case no message is shown and the state is not reset.
            vId = IIf(System.DBNull.Value.Equals(rd.Item("IdMovto")) = True, 0, rd.Item("IdMovto"))
        Else
            MsgBox("Documento sin centralizacion")
            ' Only the no-row case repairs the state, and it leaves alone documents already at
            ' aEstadoCont(0) or cancelled ("Anulada").
            If TxtEstadoCont.Text <> aEstadoCont(0) And TxtEstadoCont.Text <> "Anulada" Then
                TxtEstadoCont.Text = aEstadoCont(0)
                ' Saving stores the corrected state, so the header no longer shows a
                ' centralization that has no movement.
                Grabar()
            End If
        End If
        rd.Close()
        ' The connection is closed before the dialog opens, so the movement form can open its own.
        Cierra_Coneccion()
        If vId <> 0 Then
            Dim f As New FormEContMov
            ' FormEContMov reads the action, the movement id and the editability flag from these
            ' globals.
            VELTEVIK_AccionActual = "Editar" '(buscar, nuevo, editar, eliminar)     
            VELTEVIK_LlaveActual = vId
            'este estado puede estar cargado o no
            If (VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Or TxtEstadoAprobado.Text = aEstadoAprobado(2)) Then
                VELTEVIK_LlaveActual2 = "No Editable"
            Else
                VELTEVIK_LlaveActual2 = "Editable"
            End If
            f.ShowDialog()
            ' Reloads the form after the dialog so that changes made to the movement show here.
            Llena_Campos()
        End If
    End Sub

    ''' <summary>
    ''' Centralizes the document after a fixed chain of checks: out-of-balance purchase totals,
    ''' cancelled document, closed period, VAT split, document type, accounts, any earlier
    ''' centralization, and approval. The first check that fails shows a message and stops.
    ''' </summary>
    Private Sub ButtonCentralizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ButtonCentralizar.Click
        ' objTipoDoc is loaded for the selected type before the totals are computed and again
        ' afterwards, so the checks below read it for what ComboTipoDoc holds at this point.
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        Calcula_Totales()

        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        ' For purchases, a non-empty LblAvisoTotal means the detail sums differ from the header
        ' totals, as set by Chequea_Total.
        If (wtipolibro = "Compras" And LblAvisoTotal.Text <> "") Then
            MsgBox("Documento descuadrado. No se puede Centralizar")
            Exit Sub
        End If

        If TxtEstadoCont.Text = "Anulada" Then
            MsgBox("Documento Anulado. No se puede Centralizar")
            Exit Sub
        End If

        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Centralizar") 'Actualizar datos
            Exit Sub
        Else

            ' Activa_Campos(2) runs only for a document not yet centralized, and every exit after
            ' this point calls Activa_Campos(3) to give the fields back.
            If TxtEstadoCont.Text = aEstadoCont(1) Then
                MsgBox("Documento centralizado. Debe eliminar centralizacion para volver a centralizar")
            Else
                Activa_Campos(2)
            End If

            ' A non-recoverable VAT amount above zero needs a reason: for example, 1500 with an
            ' empty reason combo stops here.
            If (CDbl(txtIvaNRMonto.Text.Trim) > 0 And ComboMotivoNorecuperaIva.Text = "") Then
                MessageBox.Show("Debe seleccionar Motivo de Iva No Recuperable", "Iva No Recuperable mayor a Cero", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Activa_Campos(3) 'recupera uso normal
                Exit Sub
            End If

            If wtipolibro = "Compras" Then
                ' TxtTotalIva is recoverable plus common-use plus non-recoverable VAT. For
                ' example, 800 + 100 + 50 = 950 against a TxtIva of 1000 does not match and stops.
                If CDbl(TxtTotalIva.Text.Trim) <> CDbl(TxtIva.Text.Trim) Then
                    MessageBox.Show("Distribución de I.V.A", "no cuadra con Total de I.V.A.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Activa_Campos(3) 'recupera uso normal
                    Exit Sub
                Else
                    If (Val(txtIvaNRMonto.Text.Trim) > 0) Then
                        ' Trim also catches a reason combo that holds only spaces, which the
                        ' earlier check lets through.
                        If (ComboMotivoNorecuperaIva.Text.Trim = "") Then
                            MessageBox.Show("Valores son distintos. Revise los datos!", "Valores de Total Iva", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Activa_Campos(3) 'recupera uso normal
                            Exit Sub
                        End If
                    End If
                End If
            End If


            ' Books LCX and LVX and guide-type documents are never centralized and fall through to
            ' the "No conciliables" message.
            If objTipoDoc.ZLibro <> "LCX" And objTipoDoc.ZEsGuia = "No" And objTipoDoc.ZLibro <> "LVX" Then
                'checkeo entrada de variables
                If Chequea_Cuentas() And Chequea_CuentasParam() Then
                    If Chequea_CentralizacionAnterior() = True Then
                        'chequeo aprobacion documento, o libro_contable no aprueba

                        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
                            ' If the approval lookup already gives aEstadoAprobado(2), the
                            ' document is marked approved and continues, and any other result
                            ' marks it pending and stops.
                            If Llena_EstadoAprobado("", "Libros Contables") = aEstadoAprobado(2) Then
                                'si no tiene aprobadores, actualiza estado aprobador
                                TxtEstadoAprobado.Text = aEstadoAprobado(2)
                            Else
                                TxtEstadoAprobado.Text = aEstadoAprobado(1) 'pendiente
                                MsgBox("Documento Pendiente de aprobar. Debe aprobar para centralizar")
                                Activa_Campos(3) 'recupera uso normal
                                Exit Sub
                            End If
                        End If

                        'graba documento
                        TxtEstadoCont.Text = aEstadoCont(1) 'centralizado
                        ' The header is saved as centralized and approved before Centralizar runs,
                        ' so the stored state already matches when the entry is built from it.
                        TxtEstadoAprobado.Text = aEstadoAprobado(2) 'aprobado
                        Grabar()
                        Centralizar(TxtEstadoCont.Text)

                        'envia mensaje aprobadores
                        Envia_Email_Aprobadores("", "Libros Contables", ComboTipoDoc.Text, TxtNroDoc.Text, Val(TxtIdLibroCabeza.Text))
                        ' Logs the action under the same "Libro Cont." table key that the state
                        ' and approval forms use.
                        Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Centraliza", "Centraliza " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text)

                    Else
                        MsgBox("Existe Centralizacion anterior. Debe eliminar primero.")
                    End If
                Else
                    MsgBox("Debe especificar todas las Cuentas Contables. No se puede Centralizar.")
                End If
            Else
                MsgBox("Documentos No conciliables.")
            End If
            Activa_Campos(3) 'recupera uso normal
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the stored procedure finds no rows for this header id. Val turns a
    ''' non-numeric id into 0.
    ''' </summary>
    Private Function Chequea_Cuentas() As Boolean
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_ChequeaCuentas " & Val(TxtIdLibroCabeza.Text)) 'Ejecuto una SP
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            Chequea_Cuentas = False
        Else
            Chequea_Cuentas = True
        End If
        rd.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Checks the company-level parameter accounts for the document year. Client and company are
    ''' passed as parameters, and prefixing "" turns a Nothing value into an empty string.
    ''' </summary>
    Private Function Chequea_CuentasParam() As Boolean
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_contparametros_ChequeaCuentas @Cliente,@Empresa," & Val(TxtAno.Text)) 'Ejecuto una SP
        Cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            Chequea_CuentasParam = False
        Else
            Chequea_CuentasParam = True
        End If
        rd.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' A returned row means an earlier centralization exists, so the result is False, which blocks
    ''' ButtonCentralizar.
    ''' </summary>
    Private Function Chequea_CentralizacionAnterior() As Boolean
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_contlibrocabeza_ChequeaCentralizacionAnterior " & Val(TxtIdLibroCabeza.Text)) 'Ejecuto una SP
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            Chequea_CentralizacionAnterior = False
        Else
            Chequea_CentralizacionAnterior = True
        End If
        rd.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Inserts a new detail line that copies the type, account, classifier, result centre,
    ''' description and value of the grid's current row. It passes 0 as the detail id and reads the
    ''' new id back from the output parameter.
    ''' </summary>
    Private Sub ButtonRecDuplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles ButtonRecDuplicar.Click
        ' Both a current cell and its selection are required, and a missing one gives the same
        ' message.
        If IsNothing(DGVClases.CurrentCell) = False Then
            If DGVClases.CurrentCell.Selected = True Then
                Try
                    Abre_Coneccion(False)
                    Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_contlibrodetalle_Grabar", Conn)
                    Cmd.CommandType = CommandType.StoredProcedure
                    Dim _IdLibroDetalle As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdLibroDetalle", SqlDbType.BigInt)
                    ' A detail id of 0 is sent for the copy, and the id actually used comes back
                    ' in @IdLibroDetalleAct.
                    _IdLibroDetalle.Value = 0
                    Cmd.Parameters.Add(_IdLibroDetalle)
                    Dim _idLibroCabeza As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idLibrocabeza", SqlDbType.BigInt)
                    _idLibroCabeza.Value = Val(TxtIdLibroCabeza.Text)
                    Cmd.Parameters.Add(_idLibroCabeza)

                    Dim _TipoTotal As SqlClient.SqlParameter = New SqlClient.SqlParameter("@TipoTotal", SqlDbType.VarChar, 10)
                    _TipoTotal.Value = DGVClases.Item("TipoTotal", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_TipoTotal)
                    Dim _CuentaContable As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cuentacontable", SqlDbType.VarChar, 20)
                    _CuentaContable.Value = DGVClases.Item("CuentaContable", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_CuentaContable)
                    Dim _Clasificador As SqlClient.SqlParameter = New SqlClient.SqlParameter("@clasificador", SqlDbType.VarChar, 20)
                    _Clasificador.Value = DGVClases.Item("Clasificador", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_Clasificador)
                    Dim _cresultado As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
                    _cresultado.Value = DGVClases.Item("CResultado", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_cresultado)
                    Dim _descripcion As SqlClient.SqlParameter = New SqlClient.SqlParameter("@descripcion", SqlDbType.VarChar, 50)
                    _descripcion.Value = DGVClases.Item("Descripcion", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_descripcion)
                    Dim _valor As SqlClient.SqlParameter = New SqlClient.SqlParameter("@valor", SqlDbType.Money)
                    _valor.Value = DGVClases.Item("Valor", DGVClases.CurrentCell.RowIndex).Value
                    Cmd.Parameters.Add(_valor)

                    Dim _IdLibroDetalleAct As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdLibroDetalleAct", SqlDbType.BigInt)
                    _IdLibroDetalleAct.Direction = ParameterDirection.Output
                    Cmd.Parameters.Add(_IdLibroDetalleAct)

                    Cmd.ExecuteReader()
                    Cierra_Coneccion()

                    ' KeyBuscar takes the new line's id before the grid reloads and EditarLinea
                    ' runs on it.
                    KeyBuscar = _IdLibroDetalleAct.Value

                    Llena_Campos()
                    EditarLinea()

                Catch ex As Exception
                    ' Shows the full exception text, including the stack trace.
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Opens the state history for this document, passing table key, header id and document number
    ''' through the globals. Val gives 0 for non-numeric text.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ButtonEstado.Click
        Dim f As New FormEEstados
        VELTEVIK_AccionActual = "Editar" '(buscar, nuevo, editar, eliminar)
        VELTEVIK_LlaveActual = "Libro Cont." 'tabla al que pertenece
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text) 'id al que pertenece
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text) 'nro 
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the approval dialog and saves the new approval state it returns. Cancelling is allowed
    ''' only when TxtEstadoCont is the literal "Centralizado".
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim f As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar" '(buscar, nuevo, editar, eliminar)
        VELTEVIK_LlaveActual = "Libro Cont." 'tabla al que pertenece
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text) 'id al que pertenece
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text) 'nro 
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoCont.Text = "Centralizado", "No", "Si") 'si puede anular
        VELTEVIK_LlaveActual5 = ""
        ' Clearing the global first means a non-empty value after the dialog can only come from
        ' this dialog run.
        VELTEVIK_varstr1 = "" 'aqui se guarda estado aprobacion
        f.ShowDialog()
        ' Grabar runs only when the dialog returned a state that differs from the one shown.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
            End If
        End If
    End Sub

    Private Sub TxtNroDoc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNroDoc.LostFocus
        Activa_Boton_Ref()
    End Sub

    ''' <summary>
    ''' Shows the credit-note reference panel only for document types whose operation code is "R";
    ''' ComboTipoDoc_LostFocus repeats the same rule.
    ''' </summary>
    Private Sub Activa_Boton_Ref()
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        If objTipoDoc.ZOperacion = "R" Then
            PanelNC.Visible = True
        Else
            PanelNC.Visible = False 'no es NC
        End If
    End Sub

    ''' <summary>
    ''' Adds up Valor over this header's detail lines of one TipoTotal. SUM over no lines gives
    ''' NULL, which becomes 0. For example, Afecto lines of 1000 and 500 give 1500.
    ''' </summary>
    Private Function SUMA_TIPOS(ByVal vLibroCabeza As Long, ByVal vtipo As String) As Double
        Abre_Coneccion(False)
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("Select sum(Valor) SUMA from ContLibroDetalle where IdLibroCabeza=" & vLibroCabeza & " and TipoTotal=@TipoTotal")
        Cmd.Parameters.AddWithValue("@TipoTotal", "" & vtipo)
        Cmd.Connection = Conn
        Dim rd As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        If rd.Read Then
            SUMA_TIPOS = IIf(System.DBNull.Value.Equals(rd.Item("SUMA")) = True, 0, rd.Item("SUMA"))
        Else
            SUMA_TIPOS = 0
        End If
        rd.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' For purchases, compares each type's detail sum with its header field, and the first mismatch
    ''' sets the warning that blocks centralizing. Other books always clear the warning.
    ''' </summary>
    Private Sub Chequea_Total()
        If wtipolibro = "Compras" Then
            If SUMA_TIPOS(TxtIdLibroCabeza.Text, "Afecto") <> CDbl(TxtNeto.Text) Then
                LblAvisoTotal.Text = "Sumas distinto de Total documento."
            ElseIf SUMA_TIPOS(TxtIdLibroCabeza.Text, "Exento") <> CDbl(TxtExento.Text) Then
                LblAvisoTotal.Text = "Sumas distinto de Total documento."
            ElseIf SUMA_TIPOS(TxtIdLibroCabeza.Text, "Especifico") <> CDbl(TxtEspecifico.Text) + CDbl(TxtEspecificoRecu.Text) Then
                LblAvisoTotal.Text = "Sumas distinto de Total documento."
            Else
                LblAvisoTotal.Text = ""
            End If
        Else
            LblAvisoTotal.Text = ""
        End If
        ' Fills in the first specific-tax concept when either specific-tax amount is nonzero and
        ' no concept is chosen.
        If (Val(TxtEspecifico.Text) <> 0 Or Val(TxtEspecificoRecu.Text) <> 0) And ComboConceptoEspecifico.Text = "" Then
            ComboConceptoEspecifico.Text = aConceptoImpEspecifico(0)
        End If

        ' Same sum as Suma_TotalIva, formatted with no decimals, so 800 + 100 + 50 shows as 950.
        TxtTotalIva.Text = (CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text)).ToString("N0")

    End Sub

    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        Calcula_Totales()
    End Sub

    Private Sub TxtIvaRet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaRet.LostFocus
        Calcula_Totales()
    End Sub

    ''' <summary>
    ''' For types whose operation is not "R", moves all VAT to non-recoverable, with reason
    ''' aComboMotivoNorecuperaIVA(1), when the document date is three or more months before the
    ''' first day of the period.
    ''' </summary>
    Private Sub Verifica_Iva_No_Recuperable()
        If Lee_TipoDoc(ComboTipoDoc.Text, "Operacion") <> "R" Then
            Try
                ' DateDiff by month counts month boundaries crossed, so a document in month 12
                ' against period month 3 of the next year gives 3 and triggers, while month 1
                ' against month 3 gives 2 and does not. A date that cannot be parsed is reported,
                ' and the total is still recomputed.
                If DateDiff(DateInterval.Month, Convert.ToDateTime(DTPFechaDoc.Text), Convert.ToDateTime("01-" & TxtMes.Text & "-" & TxtAno.Text)) >= 3 Then
                    TxtIvaRecuperable.Text = 0
                    txtIvaNRMonto.Text = TxtIva.Text
                    ComboMotivoNorecuperaIva.Text = aComboMotivoNorecuperaIVA(1)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        Suma_TotalIva()
    End Sub

    Private Sub TxtIvaRecuperable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaRecuperable.LostFocus
        TxtIvaRecuperable.Text = TxtIvaRecuperable.Text.Trim
        ' A blank field is set to "0", because CDbl in Suma_TotalIva throws on empty text. The
        ' handlers below do the same.
        If TxtIvaRecuperable.Text = "" Then TxtIvaRecuperable.Text = "0"
        Suma_TotalIva()
    End Sub

    ''' <summary>
    ''' Fixed-asset VAT is normalized here, but it is not one of the terms Suma_TotalIva adds.
    ''' </summary>
    Private Sub TxtIvaActivoFijo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaActivoFijo.LostFocus
        TxtIvaActivoFijo.Text = TxtIvaActivoFijo.Text.Trim
        If TxtIvaActivoFijo.Text = "" Then TxtIvaActivoFijo.Text = "0"
        Suma_TotalIva()
    End Sub

    Private Sub TxtIvaUsoComun_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIvaUsoComun.LostFocus
        TxtIvaUsoComun.Text = TxtIvaUsoComun.Text.Trim
        If TxtIvaUsoComun.Text = "" Then TxtIvaUsoComun.Text = "0"
        Suma_TotalIva()
    End Sub

    Private Sub txtIvaNRMonto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIvaNRMonto.LostFocus
        txtIvaNRMonto.Text = txtIvaNRMonto.Text.Trim
        If txtIvaNRMonto.Text = "" Then txtIvaNRMonto.Text = "0"
        Suma_TotalIva()
    End Sub

    Private Sub TxtCredConstruc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCredConstruc.LostFocus
        Calcula_Totales()
    End Sub

    Private Sub TxtPorcIvaRet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcIvaRet.LostFocus
        ' Retained VAT is the percentage of net, formatted without decimals: 19 and 10000 give
        ' 1,900. The totals are recalculated afterwards so they use it.
        TxtIvaRet.Text = (CDbl(TxtPorcIvaRet.Text) * CDbl(TxtNeto.Text) / 100).ToString("N0")
        Calcula_Totales()
        ' Any nonzero percentage sets the concept to the first retained-VAT concept, even if
        ' another one was chosen.
        If Val(TxtPorcIvaRet.Text) <> 0 Then ComboConceptoIvaRet.Text = aConceptoIVARetenido(0)
    End Sub

    Private Sub Suma_TotalIva()
        ' TxtTotalIva is the value that ButtonCentralizar compares with TxtIva for purchases.
        TxtTotalIva.Text = (CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text)).ToString("N0")
    End Sub

    ''' <summary>
    ''' Prints the document with the report named by the "ImpfacturaVenta" option, or
    ''' Imp_LibroContable.rpt when that option is empty, loaded from VELTEVIK_RutaInformes. Any
    ''' load, logon or parameter error is shown as a message.
    ''' </summary>
    Private Sub ButtonImpFormato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImpFormato.Click
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim vista As New FormInformes
        Dim vInforme As String = ""
        Try
            vInforme = Lee_Opciones("ImpfacturaVenta").ToString
            If vInforme <> "" Then
                rpt.Load(VELTEVIK_RutaInformes & "\" & vInforme & ".rpt")
            Else
                rpt.Load(VELTEVIK_RutaInformes & "\Imp_LibroContable.rpt")
            End If
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
            Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

            ' The same connection details are applied to each table in the report, table by table.
            For Each crtable As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables

                crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                crConnectionInfo.UserID = VELTEVIK_Conn_usuario
                crConnectionInfo.Password = VELTEVIK_Conn_clave

                crtableLogoninfo = crtable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                crtable.ApplyLogOnInfo(crtableLogoninfo)
                crtable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Every table is pointed at VELTEVIK_Conn_bdatos with these credentials, so the report
                ' reads the current database whatever it was designed against.
                crtable.Location = VELTEVIK_Conn_bdatos & ".dbo." & crtable.Name

            Next

            ' The report is filtered by the header id, passed as the text box's text.
            rpt.SetParameterValue("@IdlibroCabeza", TxtIdLibroCabeza.Text)
            vista.CrystalReportViewer1.ReportSource = rpt
            vista.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ComboTipoDoc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoDoc.LostFocus
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        If objTipoDoc.ZOperacion = "R" Then
            PanelNC.Visible = True
        Else
            PanelNC.Visible = False 'no es NC
        End If
        ' Commission fields show only for liquidation documents in the LV book, and for every
        ' other type they are hidden.
        If (objTipoDoc.ZEsLiquidacion = "Si") And (objTipoDoc.ZLibro = "LV") Then
            LabelCom.Visible = True
            LabelCom1.Visible = True
            LabelCom2.Visible = True
            LabelCom3.Visible = True
            TxtNetoCom.Visible = True
            TxtExentoCom.Visible = True
            TxtIvaCom.Visible = True
        Else
            LabelCom.Visible = False
            LabelCom1.Visible = False
            LabelCom2.Visible = False
            LabelCom3.Visible = False
            TxtNetoCom.Visible = False
            TxtExentoCom.Visible = False
            TxtIvaCom.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the reference search for credit notes, passing book type, counterpart name and the
    ''' "DesdeNC" marker. It then copies the chosen document's id, number and type into the
    ''' reference fields.
    ''' </summary>
    Private Sub ButtonAyudaReferencia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaReferencia.Click
        Dim vForm As New FormBContDocRef
        ' The return globals are reset first, so a search that sets nothing leaves 0, 0 and an
        ' empty type rather than values from an earlier dialog.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Buscar" '(buscar, nuevo, editar, eliminar)
        VELTEVIK_LlaveActual = wtipolibro
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_LlaveActual3 = "DesdeNC"

        vForm.ShowDialog()
        TxtIdLibroRef.Text = VELTEVIK_varnum1
        TxtNroRef.Text = VELTEVIK_varnum2
        TxtTipoRef.Text = VELTEVIK_varstr1
    End Sub

End Class
