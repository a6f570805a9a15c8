' Saves and edits a payment-state assignment header and its detail lines on this form. The grid
' shows the detail lines read-only, except that an edit in the column at index 17 writes that
' row's Orden value straight to the database. Grabar checks the retention percentages, recomputes
' the total retention and sends every header field to one stored procedure, recording success in
' WGrabarOk. Each detail handler opens an edit dialog or deletes a line, then recomputes totals
' and reloads the form. If the header was in state aEstadoAprobado(1), the handler drops it back
' to aEstadoAprobado(0), clears its approvers and saves the header again. Option Compare Text
' makes every string = comparison in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word


Partial Public Class FormEEPAsignacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grabar sets this False on entry and True only after the stored procedure returns and the new
    ''' id is shown. A validation exit or any exception leaves it False, and ButtonGrabar_Click
    ''' reads it to decide whether to write the audit note.
    ''' </summary>
    Private WGrabarOk As Boolean

    ''''''Grilla
    Private Sub Grilla_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout
        ' Runs when the grid lays out its bands. Every column is first set to Disabled, and only
        ' Orden is switched back to AllowEdit, so Orden is the one column a user can change. Bands
        ' other than the root band get visible column headers.
        Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
        For Each band In e.Layout.Bands
            If band.Index <> 0 Then
                band.ColHeadersVisible = True
            End If
            For Each col In band.Columns
                col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                If col.Key = "Fuerappto" Then
                    col.Header.Caption = "Pto"
                    ' Pto, Orden and Area get visible positions 1, 3 and 2, so they sit together
                    ' at the left. Setting MinWidth equal to MaxWidth fixes a column's width.
                    col.Header.VisiblePosition = 1
                    col.MinWidth = 40
                    col.MaxWidth = 40
                    col.CellAppearance.BackColor = Color.LightGray
                End If
                If col.Key = "CodigoArea" Then
                    col.Header.Caption = "Area"
                    col.Header.VisiblePosition = 3
                    col.MinWidth = 55
                    col.MaxWidth = 55
                End If
                If col.Key = "NombreArea" Then
                    col.Hidden = True
                End If
                ' NombreArea, Partida, TipoUnidad and Factor stay in the row data but are hidden.
                ' Descripcion is captioned "Partida", so it stands in on screen for the hidden
                ' Partida column.
                If col.Key = "Partida" Then
                    col.Hidden = True
                End If
                If col.Key = "Descripcion" Then
                    col.Header.Caption = "Partida"
                End If
                If col.Key = "Nombre" Then
                    col.Header.Caption = "Recurso"
                End If
                If col.Key = "TipoUnidad" Then
                    col.Hidden = True
                End If
                If col.Key = "Factor" Then
                    col.Hidden = True
                End If
                If col.Key = "Notas" Then
                    col.MinWidth = 150
                    col.MaxWidth = 150
                End If
                If col.Key = "NombreUnidad" Then
                    col.Header.Caption = "Unidad"
                    col.MinWidth = 70
                    col.MaxWidth = 70
                End If
                If col.Key = "Cantidad" Then
                    col.MinWidth = 85
                    col.MaxWidth = 85
                    col.Format = "#,##0.#000"
                End If
                If col.Key = "Precio" Then
                    col.MinWidth = 85
                    col.MaxWidth = 85
                End If
                If col.Key = "Total" Then
                    col.MinWidth = 85
                    col.MaxWidth = 85
                    col.CellAppearance.BackColor = Color.LightGray
                End If
                If col.Key = "Orden" Then
                    ' This overrides the Disabled set at the top of the loop, and only for this
                    ' key.
                    col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    col.MinWidth = 40
                    col.MaxWidth = 40
                    col.Header.VisiblePosition = 2
                    col.Format = "#,##0"
                End If
            Next
        Next
    End Sub
    Private Sub Grilla_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles Grilla.AfterCellUpdate
        ' Only an edit in column index 17 is saved, and the same test is repeated inside the Try.
        ' The row id and the Orden value are read from ActiveRow, not from e.Cell, so this relies
        ' on the edited cell being in the active row.
        If e.Cell.Column.Index = 17 Then
            If Not IsNothing(Grilla.ActiveCell) Then
                KeyBuscar = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
                Try
                    If e.Cell.Column.Index = 17 Then  'Modifica Orden
                        Abre_Coneccion()
                        Dim Command As New SqlCommand("TORVEREX_EPAdminDetalle_GrabarOrden", Conn)
                        Command.CommandType = CommandType.StoredProcedure
                        Dim pIdEPAdminDet As New SqlParameter("@IdEPAdminDet", SqlDbType.BigInt)
                        ' Val turns the cell value into a number, and text that is not numeric
                        ' gives 0.
                        pIdEPAdminDet.Value = Val(Grilla.ActiveRow.Cells("IdEPAdminDet").Value)
                        Command.Parameters.Add(pIdEPAdminDet)
                        Dim pOrden As New SqlParameter("@orden", SqlDbType.BigInt)
                        pOrden.Value = Grilla.ActiveRow.Cells("Orden").Value
                        Command.Parameters.Add(pOrden)
                        Command.ExecuteReader()
                        Cierra_Coneccion()
                    End If
                Catch ex As Exception
                    ' The connection is closed on both the success path and the error path, and
                    ' the full exception text is shown.
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            Else
                ' Reached when the grid has no active cell at the moment of the update.
                MsgBox("Debe seleccionar un registro.")
            End If
        End If
    End Sub

    Private Sub Grabar()
        Dim WMsg As String
        WGrabarOk = False
        Try
            ' Despite its name, cambio holds the retention percentage and retencion holds the
            ' maximum retention percentage.
            Dim cambio As Single
            Dim retencion As Single
            Try
                ' Convert.ToSingle throws on empty or non-numeric text. The catch shows a message
                ' and leaves the Sub with WGrabarOk still False, so nothing is saved.
                cambio = Convert.ToSingle(TxtRetencionPorc.Text)
            Catch ex As Exception
                MessageBox.Show("Formato valor de Rentencion incorrecto", "Estado de Pago - Asignación Edición", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Try
                retencion = Convert.ToSingle(TxtRetencionPorcMax.Text)
            Catch ex As Exception
                MessageBox.Show("Formato valor de Retencion maxima incorrecto", "Estado de Pago - Asignación Edición", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Equal values pass. For example, 5 against a maximum of 5 is accepted, but 6 against
            ' 5 is rejected.
            If cambio > retencion Then
                MessageBox.Show("El valore de Retencion Maxima no puede ser menor que el valor de Retencion", "Estado de Pago - Asignación Edición", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            ' Total retention is percentage × net / 100. For example, 5 and 2000000 give 100000,
            ' which N2 then formats with two decimals under the current culture. The value is
            ' recomputed here so that @TotalRetencion below always matches the current percentage
            ' and net.
            If IsNumeric(TxtRetencionPorc.Text) Then
                TxtTotalRetencion.Text = TxtRetencionPorc.Text * TxtNeto.Text / 100
                TxtTotalRetencion.Text = CDbl(TxtTotalRetencion.Text).ToString("N2")
            End If
            ' The connection is opened only after every check has passed, and the Finally block
            ' closes it on every path after this point.
            Abre_Coneccion()
            Dim sqlComm As New SqlCommand("TORVEREX_epadmincabeza_GrabarAsignacion", Conn)
            sqlComm.CommandType = CommandType.StoredProcedure
            Dim pEp As New SqlParameter("@IdEPAdmin", SqlDbType.BigInt)
            ' A blank id becomes 0 through Val. The id the procedure settles on comes back in
            ' @IdEPAdminAct.
            pEp.Value = Val(TxtIdEPAdmin.Text)
            sqlComm.Parameters.Add(pEp)
            Dim pClie As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pClie.Value = VELTEVIK_Cliente
            sqlComm.Parameters.Add(pClie)
            Dim pEmp As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pEmp.Value = VELTEVIK_Empresa
            sqlComm.Parameters.Add(pEmp)
            Dim pObra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            pObra.Value = VELTEVIK_Obra
            sqlComm.Parameters.Add(pObra)
            Dim pDescripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 250)
            pDescripcion.Value = TxtDescripcion.Text
            sqlComm.Parameters.Add(pDescripcion)
            Dim pMoneda As New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            pMoneda.Value = TxtMoneda.Text
            sqlComm.Parameters.Add(pMoneda)
            Dim pCambio As New SqlParameter("@cambio", SqlDbType.Money)
            ' CDbl throws on non-numeric text in any of these boxes. The generic catch then shows
            ' the message, and the command never runs.
            pCambio.Value = CDbl(TxtCambio.Text)
            sqlComm.Parameters.Add(pCambio)
            Dim pEstado As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            pEstado.Value = TxtEstado.Text
            sqlComm.Parameters.Add(pEstado)
            Dim pEstadoAprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            pEstadoAprobado.Value = TxtEstadoAprobado.Text
            sqlComm.Parameters.Add(pEstadoAprobado)
            Dim pNeto As New SqlParameter("@neto", SqlDbType.Money)
            pNeto.Value = CDbl(TxtNeto.Text)
            sqlComm.Parameters.Add(pNeto)
            Dim pIva As New SqlParameter("@iva", SqlDbType.Money)
            pIva.Value = CDbl(TxtIva.Text)
            sqlComm.Parameters.Add(pIva)
            Dim pRetencionIva As New SqlParameter("@RetencionIva", SqlDbType.Money)
            pRetencionIva.Value = CDbl(TxtRetencionIva.Text)
            sqlComm.Parameters.Add(pRetencionIva)
            Dim pTotal As New SqlParameter("@total", SqlDbType.Money)
            pTotal.Value = CDbl(TxtTotal.Text)
            sqlComm.Parameters.Add(pTotal)
            Dim pRetencionPorc As New SqlParameter("@RetencionPorc", SqlDbType.Money)
            pRetencionPorc.Value = CDbl(TxtRetencionPorc.Text)
            sqlComm.Parameters.Add(pRetencionPorc)
            Dim pRetencionPorcMax As New SqlParameter("@RetencionPorcMax", SqlDbType.Money)
            pRetencionPorcMax.Value = CDbl(TxtRetencionPorcMax.Text)
            sqlComm.Parameters.Add(pRetencionPorcMax)
            Dim pTotalRetencion As New SqlParameter("@TotalRetencion", SqlDbType.Money)
            pTotalRetencion.Value = CDbl(TxtTotalRetencion.Text)
            sqlComm.Parameters.Add(pTotalRetencion)
            Dim pModo As New SqlParameter("@Modo", SqlDbType.VarChar, 2)
            ' Only the first two characters of the mode text are sent, which matches VarChar(2).
            ' The same prefix is tested against "FP" in the handlers below.
            pModo.Value = Mid(ComboModoEP.Text, 1, 2)
            sqlComm.Parameters.Add(pModo)
            Dim pCambioAMonedaEmp As New SqlParameter("@CambioAMonedaEmp", SqlDbType.Decimal)
            pCambioAMonedaEmp.Value = CDbl(TxtCambioAMonedaEmp.Text)
            sqlComm.Parameters.Add(pCambioAMonedaEmp)
            Dim pEpAct As New SqlParameter("@IdEPAdminAct", SqlDbType.BigInt)
            pEpAct.Direction = ParameterDirection.Output
            sqlComm.Parameters.Add(pEpAct)
            sqlComm.ExecuteNonQuery()

            ' The returned id is written back to the form, so Graba_Notas, Borra_Aprobadores and
            ' the detail dialogs that read TxtIdEPAdmin afterwards use it.
            TxtIdEPAdmin.Text = pEpAct.Value
            Activa_Campos(3)
            WGrabarOk = True
        Catch ex As InvalidOperationException
            WMsg = "Error. Operacion no valida"
            MessageBox.Show(WMsg, "Estado de Pago - Asignación Edición", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            WMsg = ex.Message
            MessageBox.Show(WMsg, "Estado de Pago - Asignación Edición", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim WGraba As Boolean = True
        ' Trim and ToUpper also catch padded or lower-case text. Option Compare Text would make
        ' the match case-insensitive anyway.
        If TxtEstadoAprobado.Text.Trim.ToUpper = "APROBADO" Then
            MessageBox.Show("La Asignación está en estado Aprobado! no puede ser modificada", "Estado de Pago - Asignación Edición", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
        Else
            ' All three checks run before the single exit, so each failed check shows its own
            ' message. The zero test runs only after IsNumeric passes, so CDbl cannot throw there.
            If TxtMoneda.Text = "" Then
                MsgBox("Debe agregar Moneda.")
                WGraba = False
            End If
            If Not IsNumeric(TxtCambio.Text) Then
                MsgBox("Debe agregar Cambio de moneda valido.")
                WGraba = False
            Else
                If CDbl(TxtCambio.Text) = 0 Then
                    MsgBox("Debe agregar Cambio de moneda distinto de 0.")
                    WGraba = False
                End If
            End If
            If WGraba = False Then
                Exit Sub
            End If

            ' The state is reset before Grabar runs, so Grabar sends the reset value as
            ' @EstadoAprobado. The approver list to clear depends on the mode prefix: "FP" uses
            ' aTipoDocAprobadores(30), and any other mode uses the literal "Asignacion EP".
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                If Mid(ComboModoEP.Text, 1, 2) = "FP" Then
                    Borra_Aprobadores(aTipoDocAprobadores(30), (Val(TxtIdEPAdmin.Text)))
                Else
                    Borra_Aprobadores("Asignacion EP", (Val(TxtIdEPAdmin.Text)))
                End If
            End If

            Grabar()
            ' Grabar reports its own errors and returns normally, so this audit note is written
            ' only when WGrabarOk shows the header save succeeded.
            If WGrabarOk Then
                Graba_Notas("Asignacion EP", Val(TxtIdEPAdmin.Text), "Modifica", "Modifica Asignacion Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            End If
            ' This is set whether or not the save succeeded.
            MOD_AccionActual = "Editar"
        End If
    End Sub

    ''' <summary>
    ''' Applies the same two approval guards as ButtonGrabar_Click, then calls Activa_Campos with 2,
    ''' whereas Grabar calls it with 3 after a save.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If TxtEstadoAprobado.Text.Trim.ToUpper = "APROBADO" Then
            MessageBox.Show("La Asignación está en estado Aprobado! no puede ser modificada", "Estado de Pago - Asignación Edición", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Call Activa_Campos(2)
    End Sub
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Dim FP As New FormEEPAsignacionEdit
        VELTEVIK_AccionActual = "Nuevo"
        ' VELTEVIK_LlaveActual = 0 tells the detail dialog it is creating a line. The other VELTEVIK_Llave
        ' values pass the header id, exchange rate, mode and company-currency rate it needs. They
        ' must be set before ShowDialog.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdEPAdmin.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        VELTEVIK_LlaveActual4 = Mid(ComboModoEP.Text, 1, 2)
        VELTEVIK_LlaveActual5 = TxtCambioAMonedaEmp.Text
        FP.ShowDialog()
        ' WModif_Detalle is a shared flag read after the dialog closes. It is reset to False so
        ' that the next handler does not write the same audit note again.
        If WModif_Detalle = True Then
            Graba_Notas("Asignacion EP", Val(TxtIdEPAdmin.Text), "Modif.Rec.", "Modifica Recursos Asignacion Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            WModif_Detalle = False
        End If
        ' Totals are recomputed and the form is reloaded before the approval check. Grabar runs
        ' only in the reset branch, where it saves the header with aEstadoAprobado(0).
        Call Suma()
        Llena_Campos()
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            If Mid(ComboModoEP.Text, 1, 2) = "FP" Then
                Borra_Aprobadores(aTipoDocAprobadores(30), (Val(TxtIdEPAdmin.Text)))
            Else
                Borra_Aprobadores("Asignacion EP", (Val(TxtIdEPAdmin.Text)))
            End If
            Grabar()
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' Follows the same sequence as ButtonRecNueva_Click, but opens FormEEPAsignacionEdit2.
        Dim FP As New FormEEPAsignacionEdit2
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdEPAdmin.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        VELTEVIK_LlaveActual4 = Mid(ComboModoEP.Text, 1, 2)
        VELTEVIK_LlaveActual5 = TxtCambioAMonedaEmp.Text
        FP.ShowDialog()
        If WModif_Detalle = True Then
            Graba_Notas("Asignacion EP", Val(TxtIdEPAdmin.Text), "Modif.Rec.", "Modifica Recursos Asignacion Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            WModif_Detalle = False
        End If
        Call Suma()
        Llena_Campos()
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            If Mid(ComboModoEP.Text, 1, 2) = "FP" Then
                Borra_Aprobadores(aTipoDocAprobadores(30), (Val(TxtIdEPAdmin.Text)))
            Else
                Borra_Aprobadores("Asignacion EP", (Val(TxtIdEPAdmin.Text)))
            End If
            Grabar()
        End If

       
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim FP As New FormEEPAsignacionEdit
        If Not IsNothing(Grilla.ActiveRow) Then
            VELTEVIK_AccionActual = "Editar"
            ' VELTEVIK_LlaveActual carries the detail id of the active row, which puts the dialog in
            ' edit mode for that line.
            VELTEVIK_LlaveActual = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
            ' IdDetAntiguo records the id of the line being edited, stored as an Integer.
            IdDetAntiguo = CInt(Grilla.ActiveRow.Cells("IdEPAdminDet").Value)
            VELTEVIK_LlaveActual2 = TxtIdEPAdmin.Text
            VELTEVIK_LlaveActual3 = TxtCambio.Text
            VELTEVIK_LlaveActual4 = Mid(ComboModoEP.Text, 1, 2)
            VELTEVIK_LlaveActual5 = TxtCambioAMonedaEmp.Text
            FP.ShowDialog()
            If WModif_Detalle = True Then
                Graba_Notas("Asignacion EP", Val(TxtIdEPAdmin.Text), "Modif.Rec.", "Modifica Recursos Asignacion Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
                WModif_Detalle = False
            End If
            Call Suma()
            Llena_Campos()
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                If Mid(ComboModoEP.Text, 1, 2) = "FP" Then
                    Borra_Aprobadores(aTipoDocAprobadores(30), (Val(TxtIdEPAdmin.Text)))
                Else
                    Borra_Aprobadores("Asignacion EP", (Val(TxtIdEPAdmin.Text)))
                End If
                Grabar()
            End If
        Else
            ' Reached when no grid row is active, and nothing is opened in that case.
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If Not IsNothing(Grilla.ActiveRow) Then
            Dim WResp As Integer
            ' KeyBuscar is assigned before Chequea_RecursoEliminar, which takes no argument.
            KeyBuscar = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
            '1) Algun Estado de pago con el detalle que se eliminará
            If Chequea_RecursoEliminar() Then
                MsgBox("Recurso con Estados de Pago. No se puede eliminar.")
                Exit Sub
            Else
                WResp = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
                ' 7 is the value of MsgBoxResult.No, so a No answer leaves the Sub before anything
                ' is deleted.
                If WResp = 7 Then
                    Exit Sub
                End If
                Abre_Coneccion()
                Dim Command As New SqlCommand("TORVEREX_epadmindetalle_Eliminar", Conn)
                Command.CommandType = CommandType.StoredProcedure
                Dim pdetalle As New SqlParameter("@IdEPAdminDet", SqlDbType.BigInt)
                pdetalle.Value = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
                Command.Parameters.Add(pdetalle)
                Try
                    ' A failed delete is shown and ends the handler, so the audit, totals and
                    ' approval steps that follow do not run.
                    Command.ExecuteReader()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                    Exit Sub
                End Try
                Cierra_Coneccion()
                ' This handler does not set WModif_Detalle, so the note is written only if the
                ' flag was already True when the delete ran.
                If WModif_Detalle = True Then
                    Graba_Notas("Asignacion EP", Val(TxtIdEPAdmin.Text), "Modif.Rec.", "Modifica Recursos Asignacion Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
                    WModif_Detalle = False
                End If
                Call Suma()
            End If
            ' This reload and the approval reset sit outside the Else. A refused deletion leaves
            ' the handler earlier, so they run only after a delete.
            Llena_Campos()
            ' As in the other detail handlers, a header in state aEstadoAprobado(1) loses its
            ' approvers and is saved again as aEstadoAprobado(0).
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                If Mid(ComboModoEP.Text, 1, 2) = "FP" Then
                    Borra_Aprobadores(aTipoDocAprobadores(30), (Val(TxtIdEPAdmin.Text)))
                Else
                    Borra_Aprobadores("Asignacion EP", (Val(TxtIdEPAdmin.Text)))
                End If
                Grabar()
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

End Class
