' Option Compare Text makes the = string tests below case-insensitive, including those against
' "LGV", "Si" and the status arrays. The partial form class handles a sales document: deleting the
' whole document, adding, editing and deleting its lines, opening its audit notes and attachments,
' sending it for approval, and lookups for customer, contact, currency, payment terms and
' location. Modal dialogs get their inputs from shared VELTEVIK_ variables set before ShowDialog,
' and they return results the same way, read after the dialog closes. Each database step opens the
' shared Conn with Abre_Coneccion, runs a stored procedure and then calls Cierra_Coneccion. After
' any line change, Suma, Llena_Campos and Llena_Detalle run in that order, so the header and grid
' show the recomputed totals.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors


Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the whole document only after three guards pass and the user confirms, then writes
    ''' an audit note and closes the form. SetATipoDoc runs first so objTipoDoc matches the current
    ''' ComboTipoDoc.Text, which the guide check reads.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        'ComboTipoDoc.Text debe estar cargado
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        ' A non-zero ledger header id means the document was posted to accounting. Val of empty
        ' text is 0, so an unposted document passes this check.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento traspasado a Contabilidad. Debe eliminar en contabilidad antes de continuar")
            Exit Sub
        End If
        ' aEstadoAprobado(2) is the same value that Enviar writes when the document is sent.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        ' This blocks only a guide in book LGV whose status equals aEstadoDoc(2), a status the
        ' message treats as invoiced.
        If objTipoDoc.ZLibro = "LGV" And objTipoDoc.ZEsGuia = "Si" And TxtEstadoDoc.Text = aEstadoDoc(2) Then
            MsgBox("Guia facturada. Debe eliminar factura para continuar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' If opening, executing or writing the note throws, the connection is closed, the full
        ' exception text is shown and the form stays open.
        Try
            Abre_Coneccion(False)
            Dim oComm As New SqlCommand("TORVEREX_ventadoccabeza_Eliminar", Conn)
            oComm.CommandType = CommandType.StoredProcedure
            Dim Oparam1 As New SqlParameter("@IdCabeza", SqlDbType.BigInt)
            Oparam1.Value = Val(TxtIdCabeza.Text)
            oComm.Parameters.Add(Oparam1)
            Dim Oparam0 As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            ' Buttons map to aClaseDoc indexes out of order: 1→0, 2→1, 3→3, 4→2, 5→4, 6→5, 7→6.
            ' ButtonRecBorrar_Click repeats this mapping, so keep the two in step.
            If RadioButton1.Checked = True Then
                Oparam0.Value = aClaseDoc(0)
            ElseIf RadioButton2.Checked = True Then
                Oparam0.Value = aClaseDoc(1)
            ElseIf RadioButton3.Checked = True Then
                Oparam0.Value = aClaseDoc(3)
            ElseIf RadioButton4.Checked = True Then
                Oparam0.Value = aClaseDoc(2)
            ElseIf RadioButton5.Checked = True Then
                Oparam0.Value = aClaseDoc(4)
            ElseIf RadioButton6.Checked = True Then
                Oparam0.Value = aClaseDoc(5)
            ElseIf RadioButton7.Checked = True Then
                Oparam0.Value = aClaseDoc(6)
            End If
            oComm.Parameters.Add(Oparam0)
            Dim Oparam11 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            Oparam11.Value = ComboTipoDoc.Text
            oComm.Parameters.Add(Oparam11)
            Dim Oparam12 As New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            Oparam12.Value = VELTEVIK_Usuario
            oComm.Parameters.Add(Oparam12)
            Dim Oparam13 As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            Oparam13.Value = VELTEVIK_Fecha
            oComm.Parameters.Add(Oparam13)

            ' ExecuteReader runs the procedure, and its reader is never read before the connection
            ' is closed.
            oComm.ExecuteReader()

            Cierra_Coneccion()

            ' The note is written after the connection closes. It is keyed by "Doc.Venta" and the
            ' header id, and its text holds the type, number and branch.
            Graba_Notas("Doc.Venta", Val(TxtIdCabeza.Text), "Elimina", "Elimina " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)

            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A key of 0 tells the edit dialog to create a line, and the header id goes in
    ''' VELTEVIK_LlaveActual2.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim D As New FormVentaDocEEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdCabeza.Text
        D.ShowDialog()
        ' WModif_Detalle is read after the dialog returns. It is logged once and then cleared, so
        ' a later action does not log the same change again.
        If WModif_Detalle Then
            Graba_Notas("Doc.Venta", Val(TxtIdCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            WModif_Detalle = False
        End If
        ' The refresh runs whether or not the dialog saved anything. Suma must update the totals
        ' before Llena_Campos and Llena_Detalle reload them.
        Suma()
        Llena_Campos()
        Llena_Detalle()
    End Sub
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Editing needs a current cell that is also selected. The row's IdDetalle goes into both
    ''' VELTEVIK_LlaveActual and KeyBuscar before the dialog opens.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim D As New FormVentaDocEEdit
        If IsNothing(DGVRecursos.CurrentCell) = False Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdCabeza.Text
                D.ShowDialog()
                If WModif_Detalle Then
                    Graba_Notas("Doc.Venta", Val(TxtIdCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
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

    ''' <summary>
    ''' Deleting a line is blocked only when the document is approved. Unlike deleting the header, a
    ''' posted document does not block it.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If IsNothing(DGVRecursos.CurrentCell) = False Then
            If DGVRecursos.CurrentCell.Selected Then
                KeyBuscar = DGVRecursos("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value

                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Abre_Coneccion(False)
                Dim oComm As New SqlCommand("TORVEREX_Ventadocdetalle_Eliminar", Conn)
                oComm.CommandType = CommandType.StoredProcedure
                Dim Oparam1 As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                Oparam1.Value = DGVRecursos("IdDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                oComm.Parameters.Add(Oparam1)
                Dim Oparam10 As New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
                If RadioButton1.Checked = True Then
                    Oparam10.Value = aClaseDoc(0)
                ElseIf RadioButton2.Checked = True Then
                    Oparam10.Value = aClaseDoc(1)
                ElseIf RadioButton3.Checked = True Then
                    Oparam10.Value = aClaseDoc(3)
                ElseIf RadioButton4.Checked = True Then
                    Oparam10.Value = aClaseDoc(2)
                ElseIf RadioButton5.Checked = True Then
                    Oparam10.Value = aClaseDoc(4)
                ElseIf RadioButton6.Checked = True Then
                    Oparam10.Value = aClaseDoc(5)
                ElseIf RadioButton7.Checked = True Then
                    Oparam10.Value = aClaseDoc(6)
                End If
                oComm.Parameters.Add(Oparam10)
                Dim Oparam11 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                Oparam11.Value = ComboTipoDoc.Text
                oComm.Parameters.Add(Oparam11)
                Dim Oparam12 As New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
                Oparam12.Value = VELTEVIK_Usuario
                oComm.Parameters.Add(Oparam12)
                Dim Oparam13 As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
                Oparam13.Value = VELTEVIK_Fecha
                oComm.Parameters.Add(Oparam13)
                ' Only the execution is guarded here. On an error the message is shown, and the
                ' connection is still closed and the totals are still refreshed.
                Try
                    oComm.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                ' This handler never sets WModif_Detalle, so the note is written only if the flag
                ' was already true when the line was deleted.
                If WModif_Detalle Then
                    Graba_Notas("Doc.Venta", Val(TxtIdCabeza.Text), "Modif.Rec.", "Modifica Productos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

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

    ''' <summary>
    ''' The notes dialog gets "Doc.Venta" and the header id. LlaveActual3 and LlaveActual4 are
    ''' cleared so values from earlier dialogs do not reach it.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim Wk As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Wk.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim Wk As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        Wk.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checks run in order: payment terms, currency, a non-zero exchange rate, document location, a
    ''' checked class, then that the totals balance. The first failure shows a message and stops the
    ''' send.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtFormaPago.Text = "" Then
            MsgBox("Debe especificar Forma de Pago.")
            Exit Sub
        End If
        If TxtMoneda.Text = "" Then
            MsgBox("Debe especificar Moneda.")
            Exit Sub
        End If
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Exit Sub
        End If
        If TxtUbicDocto.Text = "" Then
            MsgBox("Debe especificar Ubicacion de documento.")
            Exit Sub
        End If
        If Not (RadioButton1.Checked Or RadioButton2.Checked Or RadioButton3.Checked Or RadioButton4.Checked Or RadioButton5.Checked Or RadioButton6.Checked Or RadioButton7.Checked) Then
            MsgBox("Debe especificar Clase de documento valida.")
            Exit Sub
        End If
        If IsNumeric(TxtSuma.Text) And IsNumeric(TxtNeto.Text) Then
            ' Rounded net and rounded sum may differ by at most xRangoTolerancia percent of the
            ' rounded sum. With a sum of 100000 and a tolerance of 1, the limit is 1000, so a net
            ' of 100800 passes and 101200 fails. Verifica_Especifico runs only once the totals
            ' balance.
            If Math.Abs(Math.Round(CDbl(TxtNeto.Text)) - Math.Round(CDbl(TxtSuma.Text))) > ((Math.Round(CDbl(TxtSuma.Text)) * xRangoTolerancia / 100)) Then
                MsgBox("Documento descuadrado. No se puede enviar.")
                Exit Sub
            Else
                If Not Verifica_Especifico() Then
                    MsgBox("Valor Imp.Especifico NO coincide.")
                    Exit Sub
                End If
            End If
        Else
            ' Reached when either total is not numeric.
            MsgBox("Total es un valor No valido.")
            Exit Sub
        End If

        Enviar()
    End Sub

    ''' <summary>
    ''' Moves the status from aEstadoDoc(0) to aEstadoDoc(1), recording it with Graba_Estados, only
    ''' from that first state. It then sets the approval text and saves with Grabar. If bGrabadoOk
    ''' is false it stops before the note and refresh, and the on-screen changes already made
    ''' remain.
    ''' </summary>
    Private Sub Enviar()
        Dim ArchivoSalidaPDF As String = ""
        If TxtEstadoDoc.Text = aEstadoDoc(0) Then
            TxtEstadoDoc.Text = aEstadoDoc(1)
            Graba_Estados("Doc.Venta", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
        End If
        TxtEstadoAprobado.Text = aEstadoAprobado(2)
        ButtonAprobado.Enabled = True
        Grabar(ComboTipoDoc.Text)
        If Not bGrabadoOk Then
            Exit Sub
        End If
        ' This note is keyed by the document type text, not by the "Doc.Venta" key the other notes
        ' use.
        Graba_Notas(ComboTipoDoc.Text, Val(TxtIdCabeza.Text), "Enviar", "Envia Mail Aprobadores de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
        Suma()
        Llena_Campos()
        Llena_Detalle()
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")
    End Sub

    ''' <summary>
    ''' Output variables are reset before the customer dialog, so if the dialog sets nothing the
    ''' fields receive 0 or empty text. The dialog gets "Cliente" and the current RUT. The contact
    ''' and branch belong to the previous customer, so they are cleared.
    ''' </summary>
    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim K As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        K.ShowDialog()
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2

        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        TxtFormaPago.Text = VELTEVIK_varstr3
    End Sub

    ''' <summary>
    ''' The contact dialog is filtered by the current customer id and returns the contact id, branch
    ''' id and name. A non-zero branch is then looked up for its description, and a branch that is
    ''' not found resets to 0.
    ''' </summary>
    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAtencion.Click
        Dim K As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        K.ShowDialog()

        TxtIdAtencion.Text = VELTEVIK_varnum1
        TxtSucursal.Text = VELTEVIK_varnum2
        TxtAtencion.Text = VELTEVIK_varstr1

        If Not Val(TxtSucursal.Text) = 0 Then
            Abre_Coneccion(False)
            Dim cmdx As New SqlCommand
            cmdx.CommandText = String.Format("exec TORVEREX_mpersucursales_editar @p0")
            cmdx.Parameters.AddWithValue("@p0", TxtSucursal.Text)
            cmdx.Connection = Conn
            Dim QueryRDRx As SqlDataReader = cmdx.ExecuteReader()
            If QueryRDRx.Read() Then
                ' A DBNull description becomes empty text.
                TxtNombreSucursal.Text = IIf(DBNull.Value.Equals(QueryRDRx("Descripcion")), "", QueryRDRx("Descripcion"))
            Else
                TxtSucursal.Text = 0
                TxtNombreSucursal.Text = ""
            End If
            QueryRDRx.Close()
            Cierra_Coneccion()
        Else
            TxtSucursal.Text = 0
            TxtNombreSucursal.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Glosa list 12 supplies currencies. After a pick, calcularcambio recomputes the exchange rate
    ''' for the new currency.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim K As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        K.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1

        calcularcambio()

    End Sub

    ''' <summary>
    ''' Not binds tighter than And here. A rate is fetched only when the book is not "LVG", the type
    ''' is not a guide and a currency is set; otherwise the rate is 1. SetATipoDoc refreshes
    ''' objTipoDoc first.
    ''' </summary>
    Private Sub calcularcambio()
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        If Not objTipoDoc.ZLibro = "LVG" And objTipoDoc.ZEsGuia = "No" And Not TxtMoneda.Text = "" Then

            Abre_Coneccion(False)
            Dim cmdx As New SqlCommand
            cmdx.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @p0,@p1,@p2,@p3")
            cmdx.Parameters.AddWithValue("@p0", VELTEVIK_Cliente)
            cmdx.Parameters.AddWithValue("@p1", VELTEVIK_Empresa)
            cmdx.Parameters.AddWithValue("@p2", TxtMoneda.Text)
            cmdx.Parameters.AddWithValue("@p3", CStr(DTPFechaDoc.Value))
            cmdx.Connection = Conn
            Dim QueryRDRx As SqlDataReader = cmdx.ExecuteReader()
            ' A DBNull parDoc becomes 1 and a DBNull CambioAMonedaEmp becomes empty text. When no
            ' row returns, CambioAMonedaEmp keeps the value it already held.
            If QueryRDRx.Read() Then
                parDoc = IIf(DBNull.Value.Equals(QueryRDRx("parDoc")), 1, QueryRDRx("parDoc"))
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(QueryRDRx("CombioAMonedaEmp")), "", QueryRDRx("CombioAMonedaEmp"))
            Else
                TxtCambio.Text = 1
                parDoc = 1
            End If
            QueryRDRx.Close()
            Cierra_Coneccion()

            ' A negative CambioAMonedaEmp forces the literal rate "1,00000", which uses a comma as
            ' the decimal separator. Otherwise parDoc is shown with five decimals in the current
            ' culture, so 950.5 becomes 950.50000. Val of empty text is 0, so it takes the parDoc
            ' branch.
            If Val(CambioAMonedaEmp) < 0 Then
                TxtCambio.Text = "1,00000"
            Else
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N5")
            End If

        Else
            TxtCambio.Text = 1
        End If

    End Sub

    ''' <summary>
    ''' Glosa list 13 supplies payment terms. The result overwrites the field even when the dialog
    ''' returns empty text.
    ''' </summary>
    Private Sub ButtonAyudaFormaPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim K As New FormBGlosas
        Dim fp As String
        fp = TxtFormaPago.Text
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        K.ShowDialog()
        TxtFormaPago.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' The customer lookup runs every time focus leaves the RUT box.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        LLENA_CLIENTE()
    End Sub

    ''' <summary>
    ''' The RUT text is replaced by ChequeaRut's result before the query. An unknown RUT shows a
    ''' message and resets the id, name and payment terms. For any non-empty RUT, the contact and
    ''' branch are cleared.
    ''' </summary>
    Private Sub LLENA_CLIENTE()
        If Not TxtRut.Text = "" Then
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Abre_Coneccion(False)
            Dim cmdx As New SqlCommand
            cmdx.CommandText = String.Format("exec TORVEREX_mpersonas_editar @p0,@p1,'',@p2")
            cmdx.Parameters.AddWithValue("@p0", VELTEVIK_Cliente)
            cmdx.Parameters.AddWithValue("@p1", VELTEVIK_Empresa)
            cmdx.Parameters.AddWithValue("@p2", TxtRut.Text)
            cmdx.Connection = Conn
            Dim QueryRDRx As SqlDataReader = cmdx.ExecuteReader()
            If QueryRDRx.Read() Then
                TxtIdPer.Text = IIf(DBNull.Value.Equals(QueryRDRx("IdPer")), "", QueryRDRx("IdPer"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(QueryRDRx("Nombre")), "", QueryRDRx("Nombre"))
                TxtFormaPago.Text = IIf(DBNull.Value.Equals(QueryRDRx("FormaPago")), "", QueryRDRx("FormaPago"))
            Else
                MsgBox("Proveedor No existe.")
                TxtIdPer.Text = 0
                TxtNombre.Text = ""
                TxtFormaPago.Text = ""
            End If
            TxtIdAtencion.Text = 0
            TxtAtencion.Text = ""
            TxtSucursal.Text = 0
            TxtNombreSucursal.Text = ""
            QueryRDRx.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Cuadrar_Totales_DTVenta first updates the line totals. The header procedure then recomputes
    ''' the header from them, with the fixed 'c/iva' argument, and its reader is not read.
    ''' Verifica_Totales runs even when the procedure throws.
    ''' </summary>
    Private Sub Suma()
        'actualiza totales detalle
        Cuadrar_Totales_DTVenta(Val(TxtIdCabeza.Text))
        'saca cabeza de la suma de detalle
        Try
            Abre_Coneccion(False)
            Dim cmdx As New SqlCommand
            cmdx.CommandText = String.Format("exec TORVEREX_ventadoccabeza_Suma @p0,@p1,@p2,@p3,'c/iva'")
            cmdx.Parameters.AddWithValue("@p0", VELTEVIK_Cliente)
            cmdx.Parameters.AddWithValue("@p1", VELTEVIK_Empresa)
            cmdx.Parameters.AddWithValue("@p2", TxtIdCabeza.Text)
            cmdx.Parameters.AddWithValue("@p3", ComboTipoDoc.Text)
            cmdx.Connection = Conn
            Dim QueryRDRx1 As SqlDataReader = cmdx.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        Verifica_Totales()
    End Sub

    ''' <summary>
    ''' Glosa list 16 supplies document locations, and the pick overwrites the field.
    ''' </summary>
    Private Sub ButtonAyudaUbic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUbic.Click
        Dim K As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 16
        VELTEVIK_AccionActual = "Seleccionar"
        K.ShowDialog()
        TxtUbicDocto.Text = VELTEVIK_varstr1
    End Sub

End Class
