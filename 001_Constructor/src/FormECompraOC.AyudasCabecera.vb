' Implements the header-side actions of the purchase-order form: deleting a detail row, sending
' the order to approvers, choosing supplier, contact, currency and payment terms, recalculating
' totals, printing, and opening the notes, attachments and status dialogs. Lookup dialogs exchange
' data through shared module-level variables. Each handler clears or sets those variables, shows
' the dialog modally, then copies the returned values into the text boxes. Database calls follow
' one pattern: Abre_Coneccion opens the shared Conn, a stored procedure runs with the client and
' company globals, and Cierra_Coneccion closes it. Deleting and sending check whether ComboModoOC
' starts with "FP" to choose aTipoDocAprobadores(18) or "O.Compra" as the approval document type.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FormECompraOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected detail row only when no purchases are recorded against it. After the
    ''' delete, the header totals are recalculated, the grid and fields are reloaded, and approval
    ''' is reset because the order's contents have changed.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' Because this uses Or rather than OrElse, both cells are always evaluated. Either
                ' nonzero value blocks the delete; for example, CantCompra 0 with TotalCompra 150
                ' is still refused.
                If DGVRecursos.Item("CantCompra", DGVRecursos.CurrentCell.RowIndex).Value <> 0 Or DGVRecursos.Item("TotalCompra", DGVRecursos.CurrentCell.RowIndex).Value <> 0 Then
                    MsgBox("Registro con Compras. Debe eliminarlas para continuar.")
                Else
                    ' KeyBuscar is set before the confirmation prompt, so it keeps this row id
                    ' even if the user answers No.
                    KeyBuscar = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                    If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                    ' The delete procedure identifies the row by IdODetalle and also receives the
                    ' session's client, company, user and date.
                    Abre_Coneccion(False)
                    Dim Comando As New SqlClient.SqlCommand("TORVEREX_compocdetalle_Eliminar", Conn)
                    Comando.CommandType = CommandType.StoredProcedure
                    Dim Param1 As New SqlClient.SqlParameter("@IdODetalle", SqlDbType.BigInt)
                    Param1.Value = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                    Comando.Parameters.Add(Param1)
                    Dim Param2 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    Param2.Value = VELTEVIK_Cliente
                    Comando.Parameters.Add(Param2)
                    Dim Param3 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    Param3.Value = VELTEVIK_Empresa
                    Comando.Parameters.Add(Param3)
                    Dim Param4 As New SqlClient.SqlParameter("@Usuario", SqlDbType.VarChar, 20)
                    Param4.Value = VELTEVIK_Usuario
                    Comando.Parameters.Add(Param4)
                    Dim Param5 As New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
                    Param5.Value = VELTEVIK_Fecha
                    Comando.Parameters.Add(Param5)
                    Try
                        Dim Lector As SqlClient.SqlDataReader
                        ' Running the procedure performs the delete. On any exception the error is
                        ' shown, the connection is closed, and the handler exits before totals,
                        ' grid or approvals are touched.
                        Lector = Comando.ExecuteReader()
                    Catch Ex As Exception
                        MsgBox(Ex.ToString)
                        Cierra_Coneccion()
                        Exit Sub
                    End Try
                    Cierra_Coneccion()

                    ' The audit note is written once per pending modification; clearing the flag
                    ' stops later actions from logging the same change again.
                    If WModif_Detalle Then
                        Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Modif.Rec.", "Modifica Recursos Orden de Compra Nº" & Me.TxtNroOCObra.Text & " Obra:" & Me.TxtObra.Text)
                        WModif_Detalle = False
                    End If

                    ' Suma runs first so the database totals are recalculated before Llena_Detalle
                    ' and Llena_Campos reload the screen.
                    Suma()
                    Llena_Detalle()
                    Llena_Campos()
                    ' Approval falls back to aEstadoAprobado(0) and the approve button is
                    ' disabled. Approvers are removed under the same document type that sending
                    ' uses, so the order must be sent again.
                    Me.TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    If Mid(Me.ComboModoOC.Text, 1, 2) = "FP" Then
                        Borra_Aprobadores(aTipoDocAprobadores(18), Val(TxtIdOCabeza.Text))
                    Else
                        Borra_Aprobadores("O.Compra", Val(TxtIdOCabeza.Text))
                    End If
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Dialogs read their key from the shared VELTEVIK_ globals, so these must be set before ShowDialog.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "O.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdOCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' The attachments dialog receives its edit and delete rights as "Si"/"No" strings, taken from
    ''' Valida_Usuario checks 3 and 4 on "D4".
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim f As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "O.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdOCabeza.Text)
        f.MOD_EDITA = IIf(Valida_Usuario("D4", 3), "Si", "No")
        f.MOD_ELIMINA = IIf(Valida_Usuario("D4", 4), "Si", "No")
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Refuses when the document state is aEstadoDoc(2) or the order is already approved. Otherwise
    ''' it records approvers for the amount in local currency, emails them, refreshes the approval
    ''' status, moves a draft to the next state, saves the order and logs a note.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If Me.TxtEstadoOC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If Not Me.TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            If Mid(Me.ComboModoOC.Text, 1, 2) = "FP" Then
                ' The approval amount is the total multiplied by the exchange rate, both converted
                ' implicitly from text; for example, a total of 1000 at a rate of 1.5 gives 1500.
                Graba_Aprobadores(Me.TxtObra.Text, aTipoDocAprobadores(18), Val(Me.TxtIdOCabeza.Text), Me.TxtTotal.Text * Me.TxtCambio.Text)
                Envia_Email_Aprobadores(Me.TxtObra.Text, aTipoDocAprobadores(18), "Orden de Compra", Me.TxtNroOCObra.Text, Val(Me.TxtIdOCabeza.Text))

                Me.TxtEstadoAprobado.Text = aEstadoAprobado(1)
                If Llena_EstadoAprobado(VELTEVIK_Obra, aTipoDocAprobadores(18)) = aEstadoAprobado(2) Then
                    Me.TxtEstadoAprobado.Text = aEstadoAprobado(2)
                Else
                    Me.TxtEstadoAprobado.Text = aEstadoAprobado(1)
                End If
                ButtonAprobado.Enabled = True
                ' The value returned by CHEQUEA_ESTADOAPROBADO for this order replaces whatever
                ' the preceding lines set, so it is the status shown after sending.
                Me.TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, aTipoDocAprobadores(18), TxtIdOCabeza.Text)
            Else
                Graba_Aprobadores(Me.TxtObra.Text, "O.Compra", Val(Me.TxtIdOCabeza.Text), Me.TxtTotal.Text * Me.TxtCambio.Text)
                Envia_Email_Aprobadores(Me.TxtObra.Text, "O.Compra", "Orden de Compra", Me.TxtNroOCObra.Text, Val(Me.TxtIdOCabeza.Text))

                Me.TxtEstadoAprobado.Text = aEstadoAprobado(1)
                If Llena_EstadoAprobado(VELTEVIK_Obra, aTipoDocAprobadores(2)) = aEstadoAprobado(2) Then
                    Me.TxtEstadoAprobado.Text = aEstadoAprobado(2)
                Else
                    Me.TxtEstadoAprobado.Text = aEstadoAprobado(1)
                End If
                ButtonAprobado.Enabled = True
                Me.TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, "O.Compra", TxtIdOCabeza.Text)
            End If
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' Only a draft (aEstadoDoc(0)) moves to aEstadoDoc(1), and that change is recorded with
        ' Graba_Estados; other states are left as they are.
        If Me.TxtEstadoOC.Text = aEstadoDoc(0) Then
            Me.TxtEstadoOC.Text = aEstadoDoc(1)
            Graba_Estados("O.Compra", Val(Me.TxtIdOCabeza.Text), "Estado", Me.TxtEstadoOC.Text)
        End If

        ' Grabar saves the order after the state changes above. The send is then logged and the
        ' form's action mode is set to "Editar".
        Grabar()
        Graba_Notas("O.Compra", Val(Me.TxtIdOCabeza.Text), "Enviar", "Envia Mail Aprobadores Orden de Compra Nº" & Me.TxtNroOCObra.Text & " Obra:" & Me.TxtObra.Text)
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")
    End Sub

    ''' <summary>
    ''' The return globals are cleared first so values from an earlier lookup are not reused, and
    ''' the current RUT is passed as a filter. Contact and branch are reset because they belonged to
    ''' the previous supplier. Payment terms are filled from the supplier only when the box is
    ''' empty.
    ''' </summary>
    Private Sub ButtonAyudaPersona_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        Me.TxtIdPer.Text = VELTEVIK_varnum1
        Me.TxtRut.Text = VELTEVIK_varstr1
        Me.TxtNombre.Text = VELTEVIK_varstr2
        Me.TxtIdAtencion.Text = 0
        Me.TxtAtencion.Text = ""
        Me.TxtSucursal.Text = 0
        Me.TxtNombreSucursal.Text = ""
        If Me.TxtFormaPago.Text = "" Then
            Me.TxtFormaPago.Text = Lee_FormaPago()
        End If
    End Sub

    ''' <summary>
    ''' Reads the default payment terms of supplier TxtIdPer. Returns "" when there is no row or the
    ''' column is DBNull. The reader is closed before the connection.
    ''' </summary>
    Private Function Lee_FormaPago() As String
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand
        Comando.CommandText = "exec TORVEREX_mperproveedores_Editar @Cliente, @Empresa, @IdPer"
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@IdPer", Me.TxtIdPer.Text)
        Comando.Connection = Conn
        Dim Lector As SqlClient.SqlDataReader
        Lector = Comando.ExecuteReader
        Dim iformapago As String
        If Lector.Read Then
            iformapago = IIf(DBNull.Value.Equals(Lector.Item("FormaPago")), "", Lector.Item("FormaPago"))
        Else
            iformapago = ""
        End If
        Lector.Close()
        Cierra_Coneccion()
        Return iformapago
    End Function

    ''' <summary>
    ''' Saves TxtFormaPago as the payment terms of supplier TxtIdPer; this is the write counterpart
    ''' of Lee_FormaPago.
    ''' </summary>
    Private Sub Grabar_FormaPago()
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand
        Comando.CommandText = "exec TORVEREX_mperproveedores_GrabarFormaPago @Cliente, @Empresa, @IdPer, @FormaPago"
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@IdPer", Me.TxtIdPer.Text)
        Comando.Parameters.AddWithValue("@FormaPago", Me.TxtFormaPago.Text)
        Comando.Connection = Conn
        Comando.ExecuteNonQuery()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' The contact lookup is keyed on TxtIdPer, so a supplier should be chosen first. The dialog
    ''' returns contact id, branch id, contact name and email, and the email is kept in XMAILPROVEE.
    ''' </summary>
    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAtencion.Click
        Dim f As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_LlaveActual = Me.TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtIdAtencion.Text = VELTEVIK_varnum1
        Me.TxtSucursal.Text = VELTEVIK_varnum2
        Me.TxtAtencion.Text = VELTEVIK_varstr1
        XMAILPROVEE = VELTEVIK_varstr4
        ' Val turns empty or non-numeric text into 0, so a missing branch falls to the Else
        ' branch, which sets the id to 0 and the name to empty.
        If Not Val(Me.TxtSucursal.Text) = 0 Then
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand
            Comando.CommandText = "exec TORVEREX_mpersucursales_editar @Sucursal"
            Comando.Parameters.AddWithValue("@Sucursal", TxtSucursal.Text)
            Comando.Connection = Conn
            Dim Lector As SqlDataReader
            Lector = Comando.ExecuteReader

            If Lector.Read Then
                Me.TxtNombreSucursal.Text = IIf(DBNull.Value.Equals(Lector.Item("Descripcion")), "", Lector.Item("Descripcion"))
            Else
                ' If the returned branch id has no matching row, both fields are reset so the id
                ' and the name stay consistent.
                Me.TxtSucursal.Text = 0
                Me.TxtNombreSucursal.Text = ""
            End If
            Lector.Close()
            Cierra_Coneccion()
        Else
            Me.TxtSucursal.Text = 0
            Me.TxtNombreSucursal.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Key 12 selects the list FormBGlosas shows here. calcularcambio runs right after the currency
    ''' text changes.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtMoneda.Text = VELTEVIK_varstr1
        calcularcambio()
    End Sub

    ''' <summary>
    ''' The dialog returns the payment-term text in varstr1 and a day count in varnum1.
    ''' CALCULA_FVENCE then recomputes the due date from the emission date, which is passed in both
    ''' of the first two positions.
    ''' </summary>
    Private Sub ButtonAyudaFormaPago_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()

        Me.TxtFormaPago.Text = VELTEVIK_varstr1

        Dim xdias As Single
        xdias = VELTEVIK_varnum1
        Me.DTPFechaVence.Value = CALCULA_FVENCE(Me.DTPFEmision.Value, Me.DTPFEmision.Value, Me.DTPFechaVence.Value, xdias)
    End Sub

    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If Not Me.TxtRut.Text = "" Then
            If VELTEVIK_Pais = "Chile" Then
                ' For Chile, the RUT is left-padded with zeros to 10 characters, but at most 8
                ' zeros are taken. "12-3" becomes "00000012-3", and a 1-character value gets only
                ' 8 zeros, giving 9 characters.
                Me.TxtRut.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut.Text))) & TxtRut.Text
            End If
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand
            ' The person is looked up by RUT with an empty second key. If found, id and name are
            ' filled; otherwise a message is shown and the id becomes 0.
            Comando.CommandText = "exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut"
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@Rut", Me.TxtRut.Text)
            Comando.Connection = Conn
            Dim Lector As SqlDataReader
            Lector = Comando.ExecuteReader

            If Lector.Read Then
                Me.TxtIdPer.Text = IIf(DBNull.Value.Equals(Lector.Item("IdPer")), "", Lector.Item("IdPer"))
                Me.TxtNombre.Text = IIf(DBNull.Value.Equals(Lector.Item("Nombre")), "", Lector.Item("Nombre"))
            Else
                MsgBox("Cliente No existe.")
                Me.TxtIdPer.Text = 0
                Me.TxtNombre.Text = ""
            End If
            Lector.Close()
            Cierra_Coneccion()

            ' Payment terms are filled from the supplier only when empty, so a term the user
            ' already entered is not overwritten.
            If Me.TxtFormaPago.Text = "" Then
                Me.TxtFormaPago.Text = Lee_FormaPago()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks the database to recalculate the current order's header totals. Nothing is read back
    ''' here, so callers reload the fields afterwards. Exceptions are shown in a message box instead
    ''' of being passed to the caller.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand
            Comando.CommandText = "exec TORVEREX_compoccabeza_Suma @Cliente, @Empresa, @IdOCabeza"
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@IdOCabeza", TxtIdOCabeza.Text)
            Comando.Connection = Conn
            Dim Lector As SqlDataReader
            Lector = Comando.ExecuteReader

            Cierra_Coneccion()
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub

    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        ' The total is neto + exento + iva, formatted with two decimals and group separators; for
        ' example, 1000 + 0 + 190 shows as "1,190.00" under an en-US culture. CDbl needs each box
        ' to contain a number.
        Me.TxtTotal.Text = (CDbl(Me.TxtNeto.Text) + CDbl(Me.TxtExento.Text) + CDbl(Me.TxtIva.Text)).ToString("N2")
    End Sub

    Private Sub TxtExento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtExento.LostFocus
        Me.TxtTotal.Text = (CDbl(Me.TxtNeto.Text) + CDbl(Me.TxtExento.Text) + CDbl(Me.TxtIva.Text)).ToString("N2")
    End Sub

    ''' <summary>
    ''' Before the first print, the supplier is invited to the portal, and FlagInvitacion keeps the
    ''' result so later prints skip this step. Lee_Opciones("ImpOCompra") then picks the print path.
    ''' Any value other than "Imp_OCompra" is used as a Crystal Reports file prefix with "CF" added
    ''' when approved and "SF" otherwise.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If Not FlagInvitacion Then
            If String.IsNullOrEmpty(TxtAtencion.Text) Then
                EL_Ente_Invitado = TxtNombre.Text.Trim.ToUpper
            Else
                ' TxtAtencion.Text is a String, so the DBNull test is false and the invitee
                ' becomes the contact name, a carriage return, then " de " and the supplier name,
                ' all upper-cased.
                EL_Ente_Invitado = IIf(DBNull.Value.Equals(TxtAtencion.Text), TxtNombre.Text.Trim.ToUpper, TxtAtencion.Text.Trim.ToUpper & vbCr & " de " & TxtNombre.Text.Trim.ToUpper)
            End If
            FlagInvitacion = INVITACIONPORTAL(TxtRut.Text, CLng(TxtIdPer.Text), 1, "Empresa", "EmpDesdeOC", EL_Ente_Invitado)
        End If
        Dim f As ReportDocument = New ReportDocument
        Dim o As New FormInformes
        Dim ImpOrden As String = Lee_Opciones("ImpOCompra")

        Try
            If Not ImpOrden = "Imp_OCompra" Then
                If Me.TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                    ' For example, an option value "OC_Std" on an approved order loads
                    ' "OC_StdCF.rpt" from VELTEVIK_RutaInformes.
                    f.Load(VELTEVIK_RutaInformes & "\" & ImpOrden & "CF.rpt")
                Else
                    f.Load(VELTEVIK_RutaInformes & "\" & ImpOrden & "SF.rpt")
                End If
                ' The database logon is set on the report and on each subreport. Each table's
                ' connection info and location are then rewritten so every query goes to the
                ' configured server and database.
                f.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                For i As Integer = 0 To f.Subreports.Count - 1
                    f.Subreports(i).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                Next
                Dim repTable As CrystalDecisions.CrystalReports.Engine.Table
                Dim ci As New ConnectionInfo
                For Each repTable In f.Database.Tables
                    Dim tableLogonInfo As TableLogOnInfo = repTable.LogOnInfo

                    ci.ServerName = VELTEVIK_Conn_ftp
                    ci.DatabaseName = VELTEVIK_Conn_bdatos
                    ci.UserID = VELTEVIK_Conn_usuario
                    ci.Password = VELTEVIK_Conn_clave

                    tableLogonInfo.ConnectionInfo = ci

                    repTable.ApplyLogOnInfo(tableLogonInfo)
                    repTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    ' The location is qualified as database.dbo.table so the table resolves in the
                    ' configured database.
                    repTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & repTable.Name
                Next repTable

                For i As Integer = 0 To f.Subreports.Count - 1
                    For Each repTable In f.Subreports(i).Database.Tables
                        Dim tableLogonInfo As TableLogOnInfo = repTable.LogOnInfo

                        ci.ServerName = VELTEVIK_Conn_ftp
                        ci.DatabaseName = VELTEVIK_Conn_bdatos
                        ci.UserID = VELTEVIK_Conn_usuario
                        ci.Password = VELTEVIK_Conn_clave

                        tableLogonInfo.ConnectionInfo = ci

                        repTable.ApplyLogOnInfo(tableLogonInfo)
                        repTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                        repTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & repTable.Name
                    Next repTable
                Next
                ' The report parameters select the client, the company and this order.
                f.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                f.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                f.SetParameterValue("@IdOCabeza", Me.TxtIdOCabeza.Text)

                o.CrystalReportViewer1.EnableDrillDown = False
                o.CrystalReportViewer1.ReportSource = f
                o.ShowDialog()
            Else
                ' With the option "Imp_OCompra", the Reporting viewer is used instead, loading
                ' Imp_OCompraCF or Imp_OCompraSF depending on the approval status.
                Dim NReporting As New Reporting(VELTEVIK_Cliente)
                Dim NombreReporting As String
                If Me.TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                    NombreReporting = "Imp_OCompraCF"
                Else
                    NombreReporting = "Imp_OCompraSF"
                End If
                NReporting.BuscaReporte(VELTEVIK_Empresa, NombreReporting)

                Dim Parametros As ArrayList = New ArrayList
                Dim ParamItem As List(Of String)
                ParamItem = New List(Of String)
                ' Each parameter is a list of name, value and flag. The Boolean False goes into a
                ' List(Of String), so it is stored as the text "False".
                ParamItem.Add("Empresa") : ParamItem.Add(VELTEVIK_Empresa) : ParamItem.Add(False)
                Parametros.Add(ParamItem)
                ParamItem = New List(Of String)
                ParamItem.Add("IdOCabeza") : ParamItem.Add(Me.TxtIdOCabeza.Text) : ParamItem.Add(False)
                Parametros.Add(ParamItem)
                NReporting.CargaParametros(Parametros)
                NReporting.ShowDialog()
            End If
        Catch Ex As Exception
            ' Any failure while loading, logging on or showing the report displays only the
            ' exception message.
            MsgBox(Ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The status dialog receives the order id and order number through the shared key variables.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim f As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "O.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdOCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroOCObra.Text)
        f.ShowDialog()
    End Sub

End Class
