' Handles the header and detail lines of an accounting movement ("Movto Cont.") on this form:
' saving and deleting the header, and adding, editing, duplicating and deleting lines. Header and
' line data go to the database through stored procedures and short SQL commands. Each database
' step opens the shared connection with Abre_Coneccion and releases it with Cierra_Coneccion.
' Child dialogs get their keys through the VELTEVIK_ globals and KeyBuscar, and report changes
' back through WModif_Detalle. After any line change, Suma recomputes the totals and Llena_Campos
' reloads the form. Option Compare Text makes the checks against "Nuevo" and "Si"
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormEContMov
    Inherits System.Windows.Forms.Form

    'Variables

#Region "Botones_Mantencion"

    ''' <summary>
    ''' Sends every header field to the save procedure and reads back the movement id and number
    ''' from the two output parameters. On any failure it releases the connection and rethrows, so
    ''' ButtonGrabar_Click shows the error and skips the notes and approvers.
    ''' </summary>
    Private Sub Grabar()
        Abre_Coneccion(False)
        Try
        Dim Cmd As New SqlCommand("TORVEREX_contmovtocabeza_Grabar", Conn)
        Cmd.CommandType = CommandType.StoredProcedure

        Dim Par1 As New SqlParameter("@IdMovto", SqlDbType.BigInt)
        ' Val gives 0 for empty or non-numeric text. ButtonNuevo_Click puts 0 here for a new
        ' movement, and the returned @IdMovtoAct replaces it after the save.
        Par1.Value = Val(TxtIdMovto.Text)
        Cmd.Parameters.Add(Par1)

        Dim Par2 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        Par2.Value = VELTEVIK_Cliente
        Cmd.Parameters.Add(Par2)

        Dim Par3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        Par3.Value = VELTEVIK_Empresa
        Cmd.Parameters.Add(Par3)

        Dim Parana As New SqlParameter("@ano", SqlDbType.Int)
        Parana.Value = Val(TxtAno.Text)
        Cmd.Parameters.Add(Parana)

        Dim Parmes As New SqlParameter("@mes", SqlDbType.Int)
        ' The month comes from the date picker, but the year comes from TxtAno, so the two
        ' parameters can come from different sources. For example, a date of 15 March gives @mes =
        ' 3 whatever TxtAno holds.
        Parmes.Value = Month(DTPFecha.Value)
        Cmd.Parameters.Add(Parmes)

        Dim Par4 As New SqlParameter("@TipoMovto", SqlDbType.VarChar, 20)
        Par4.Value = ComboTipoMovto.Text
        Cmd.Parameters.Add(Par4)

        Dim Par5 As New SqlParameter("@NroMovto", SqlDbType.BigInt)
        Par5.Value = Val(TxtNroMovto.Text)
        Cmd.Parameters.Add(Par5)

        Dim Par6 As New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
        Par6.Value = DTPFecha.Value
        Cmd.Parameters.Add(Par6)

        Dim Par7 As New SqlParameter("@Glosa", SqlDbType.VarChar, 100)
        Par7.Value = TxtGlosa.Text
        Cmd.Parameters.Add(Par7)

        Dim Par8 As New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
        Par8.Value = TxtEstadoCont.Text
        Cmd.Parameters.Add(Par8)

        Dim Par9 As New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
        Par9.Value = TxtTipoDigitacion.Text
        Cmd.Parameters.Add(Par9)

        Dim Par10 As New SqlParameter("@TotalDebe", SqlDbType.Money)
        ' Unlike Val, CDbl throws on empty or non-numeric text. That exception goes to the Catch
        ' below, which releases the connection and rethrows.
        Par10.Value = CDbl(TxtTotalDebe.Text)
        Cmd.Parameters.Add(Par10)

        Dim Par11 As New SqlParameter("@TotalHaber", SqlDbType.Money)
        Par11.Value = CDbl(TxtTotalHaber.Text)
        Cmd.Parameters.Add(Par11)

        Dim Par12 As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
        ' The header is always saved from here with no book header link.
        Par12.Value = 0
        Cmd.Parameters.Add(Par12)

        Dim Par13 As New SqlParameter("@IFRS", SqlDbType.VarChar, 2)
        Par13.Value = cboIFRS.Text.ToString
        Cmd.Parameters.Add(Par13)

        Dim Parf As New SqlParameter("@IdMovtoAct", SqlDbType.BigInt)
        Parf.Direction = ParameterDirection.Output
        Cmd.Parameters.Add(Parf)

        Dim Parg As New SqlParameter("@NroMovtoAct", SqlDbType.BigInt)
        Parg.Direction = ParameterDirection.Output
        Cmd.Parameters.Add(Parg)

        Cmd.ExecuteReader()
        Cierra_Coneccion()
        ' The boxes take the key and number assigned by the procedure, so later calls such as
        ' Graba_Aprobadores, Graba_Notas and Nueva_Linea use the real id of a newly created
        ' movement.
        TxtIdMovto.Text = Parf.Value
        TxtNroMovto.Text = Parg.Value
        Catch ex As Exception
            Cierra_Coneccion()
            Throw
        End Try

        ' This reads the mode before ButtonGrabar_Click switches MOD_AccionActual to "Editar", so
        ' the first save of a new movement still takes the "Nuevo" branch.
        If MOD_AccionActual = "Nuevo" Then
            Activa_Campos(2)
        Else
            Activa_Campos(3)
        End If

    End Sub

    ''' <summary>
    ''' Validates the header, saves it, then writes audit notes. For a new movement it also
    ''' registers approvers and opens the line editor so the first line can be entered.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim WGraba As Boolean
        WGraba = True

        ' A closed period stops the save before any other check or message.
        If booPeriodoVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        ' A missing movement type only clears WGraba. The period warning below is still shown, but
        ' nothing is saved.
        If ComboTipoMovto.Text = "" Then
            MsgBox("Debe agregar Tipo Movimiento.")
            WGraba = False
        End If

        ' Only months are compared, so March of one year against March of another gives no
        ' warning. The warning is informational and does not block the save.
        If Month(DTPFecha.Value) <> Month(VELTEVIK_Fecha) Then
            MsgBox("Atencion. Esta grabando movimiento en otro periodo distinto del actual,")
        End If

        If WGraba = True Then
            ' Grabar rethrows its errors. Showing the message and leaving here means no totals
            ' check and no notes happen after a failed save.
            Try
                Grabar()
            Catch ex As Exception
                MsgBox(ex.ToString)
                Exit Sub
            End Try
            ' Compares the totals currently shown in the text boxes.
            Chequea_Total()

            ' On the first save, approvers and a "Crea" note are recorded against the id just
            ' returned. The form then switches to "Editar", so later saves log "Modifica" instead.
            If MOD_AccionActual = "Nuevo" Then
                Graba_Aprobadores("", "Movto Cont.", Val(TxtIdMovto.Text), 0)
                Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Crea", "Crea " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
                MOD_AccionActual = "Editar"
                Nueva_Linea()
            Else
                Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modifica", "Modifica " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form for a new movement unless the period is closed.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If booPeriodoVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        ' Grabar sends this box as @IdMovto and replaces it with the id the procedure returns.
        TxtIdMovto.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' Edits are blocked in a closed period. Entries whose digitation type equals
    ''' aTipoDigitacion(1) are also blocked unless the option ModificaVouchersAut is "Si".
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If booPeriodoVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If Lee_Opciones("ModificaVouchersAut") <> "Si" Then
            If TxtTipoDigitacion.Text = aTipoDigitacion(1) Then
                MsgBox("Digitacion Automatica. No se puede Modificar.")
                Exit Sub
            End If
        End If

        If booPeriodoVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' A header can be deleted only in an open period, with no reconciled lines, and after the user
    ''' confirms.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If booPeriodoVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If Chequea_Conciliados() Then
            MsgBox("Movimiento con lineas conciliadas. Debe desconciliar antes de eliminar.")
            Exit Sub
        End If

        'Elimina
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub

        Try
            Abre_Coneccion(False)

            Dim Cmd As New SqlCommand("TORVEREX_contmovtocabeza_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim Par1 As New SqlParameter("@IdMovto", SqlDbType.BigInt)
            Par1.Value = Val(TxtIdMovto.Text)
            Cmd.Parameters.Add(Par1)

            Cmd.ExecuteReader()
            Cierra_Coneccion()
            ' The note uses the id still held in TxtIdMovto, which the deletion does not clear.
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Elimina", "Elimina " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            ' The form closes only when the deletion succeeds. On an error the message is shown
            ' and the form stays open.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Revision_Conciliacion"

    ''' <summary>
    ''' Returns True when the search procedure returns at least one row for this movement id. It
    ''' opens and releases the connection itself, before ButtonEliminar_Click opens its own.
    ''' </summary>
    Private Function Chequea_Conciliados() As Boolean
        Abre_Coneccion(False)

        Chequea_Conciliados = False

        Dim xCmd As New SqlCommand
        xCmd.CommandText = String.Format("exec TORVEREX_contmovtodetalle_buscarconcil @IdMovto")
        xCmd.Parameters.Add("@IdMovto", SqlDbType.BigInt).Value = Val(TxtIdMovto.Text)
        xCmd.Connection = Conn
        Dim oReader As SqlDataReader = xCmd.ExecuteReader()

        If oReader.Read Then
            Chequea_Conciliados = True
        Else
            Chequea_Conciliados = False
        End If
        oReader.Close()

        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Returns True only when the detail row exists and its IdCCabeza is non-zero. A missing row,
    ''' IdCCabeza 0 or a NULL IdCCabeza returns False, because NULL &lt;&gt; 0 is not true in SQL.
    ''' </summary>
    Private Function Chequea_ConciliadosLin(ByVal linea As Long) As Boolean
        Abre_Coneccion(False)

        Chequea_ConciliadosLin = False

        Dim xCmd As New SqlCommand
        xCmd.CommandText = String.Format("select IdMovtoDet from contmovtodetalle where	IdMovtoDet=@IdMovtoDet and IdCCabeza <> 0")
        xCmd.Parameters.Add("@IdMovtoDet", SqlDbType.BigInt).Value = linea
        xCmd.Connection = Conn
        Dim oReader As SqlDataReader = xCmd.ExecuteReader()

        If oReader.Read Then
            Chequea_ConciliadosLin = True
        Else
            Chequea_ConciliadosLin = False
        End If
        oReader.Close()

        Cierra_Coneccion()

    End Function
#End Region

#Region "Mantencion_linea"

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Opens the line editor in new-line mode. LlaveActual 0 marks a new line, LlaveActual2 carries
    ''' the header id and LlaveActual3 carries the entry date.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim fEContMovEdit As Constructor.FormEContMovEdit
        fEContMovEdit = New FormEContMovEdit

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdMovto.Text
        VELTEVIK_LlaveActual3 = DTPFecha.Value
        fEContMovEdit.ShowDialog()

        ' WModif_Detalle is read and reset after the modal dialog closes, so a note is logged only
        ' when the flag was set during the dialog.
        If WModif_Detalle Then
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If
        ' Totals are recomputed and the form reloaded even if the dialog was cancelled.
        Suma()
        Llena_Campos()
    End Sub


    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        EditarLinea()
    End Sub

    ''' <summary>
    ''' Opens the line editor for the selected grid row, after checking that a cell is selected and
    ''' that the line is not reconciled.
    ''' </summary>
    Private Sub EditarLinea()
        Dim fEContMovEdit As Constructor.FormEContMovEdit
        fEContMovEdit = New FormEContMovEdit

        ' A current cell alone is not enough; it must also be selected, otherwise the user is told
        ' to pick a record.
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        If Chequea_ConciliadosLin(DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value) Then
            MsgBox("Linea del Movimiento conciliada. Debe desconciliar antes de modificar.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Editar"
        ' The line id is passed both as the editor key and in KeyBuscar. The header id and date go
        ' in the other two globals, as in Nueva_Linea.
        VELTEVIK_LlaveActual = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
        KeyBuscar = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = TxtIdMovto.Text
        VELTEVIK_LlaveActual3 = DTPFecha.Value
        fEContMovEdit.ShowDialog()

        If WModif_Detalle Then
            ' Line edits are logged as "Modif.Cta.", while Nueva_Linea logs "Modif.Rec.".
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Cta.", "Modifica Cuentas de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If

        Suma()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Deletes the selected line through a procedure. It then clears IdRef in the treasury and sale
    ''' payment tables wherever IdRef pointed to that line.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        ' Reconciled lines cannot be deleted until they are unreconciled.
        If Chequea_ConciliadosLin(DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value) Then
            MsgBox("Linea del Movimiento conciliada. Debe desconciliar antes de eliminar.")
            Exit Sub
        End If

        KeyBuscar = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value

        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub

        Try
            Abre_Coneccion(False)

            Dim Cmd As New SqlCommand("TORVEREX_contmovtodetalle_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure


            Dim Par1 As New SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
            Par1.Value = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
            Cmd.Parameters.Add(Par1)

            Cmd.ExecuteReader()
            Cierra_Coneccion()
            'Saco de movtos. que ya lo usaron
            xidmovtodet = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value

            Abre_Coneccion(False)
            Dim xCmd As New SqlCommand
            ' Each update runs on its own open and release of the connection. If the deletion
            ' above throws, both updates are skipped and the error is shown.
            xCmd.CommandText = String.Format("update VITesoreriaDetPago set IdRef='' where IdRef=@IdRef")
            xCmd.Parameters.Add("@IdRef", SqlDbType.BigInt).Value = xidmovtodet
            xCmd.Connection = Conn
            xCmd.ExecuteNonQuery()
            Cierra_Coneccion()
            Abre_Coneccion(False)
            Dim xCmd2 As New SqlCommand
            xCmd2.CommandText = String.Format("update VentaPago set IdRef='' where IdRef=@IdRef")
            xCmd2.Parameters.Add("@IdRef", SqlDbType.BigInt).Value = xidmovtodet
            xCmd2.Connection = Conn
            xCmd2.ExecuteNonQuery()
            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' No dialog runs in this handler, so a note is written only if WModif_Detalle was already
        ' set.
        If WModif_Detalle Then
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Cta.", "Modifica Cuentas de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If

        KeyBuscar = KeyBuscar + 1
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim fEAuditoria As FormEAuditoria
        fEAuditoria = New FormEAuditoria

        ' The pair "Movto Cont." and the header id is the same key Graba_Notas uses, so the audit
        ' screen shows the notes written by this form.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)
        ' These globals are shared with line editing, which leaves the entry date in
        ' VELTEVIK_LlaveActual3, so they are blanked before the audit screen opens.
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        fEAuditoria.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim fEAdjuntos As FormEAdjuntos
        fEAdjuntos = New FormEAdjuntos

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)

        ' Valida_Usuario permissions 3 and 4 under "H1" are turned into the "Si"/"No" flags the
        ' attachments form reads for editing and deleting.
        fEAdjuntos.MOD_EDITA = IIf(Valida_Usuario("H1", 3), "Si", "No")
        fEAdjuntos.MOD_ELIMINA = IIf(Valida_Usuario("H1", 4), "Si", "No")
        fEAdjuntos.ShowDialog() 'showdialog para mantener foco.
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim fEEstados As FormEEstados
        fEEstados = New FormEEstados

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)
        ' The status form also receives the movement number in LlaveActual3.
        VELTEVIK_LlaveActual3 = Val(TxtNroMovto.Text)
        fEEstados.ShowDialog() 'showdialog para mantener foco.
    End Sub
#End Region

#Region "Procesos"

    ''' <summary>
    ''' Has the database recompute the header totals for this movement. Errors are shown and
    ''' swallowed, so callers still go on to Llena_Campos.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion(False)
            Dim xCmd As New SqlCommand
            xCmd.CommandText = String.Format("exec TORVEREX_contmovtocabeza_Suma @cliente,@empresa,@IdMovto")
            xCmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            xCmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            ' AddWithValue sends the raw text of TxtIdMovto, so the parameter type is inferred
            ' from a string rather than declared as BigInt.
            xCmd.Parameters.AddWithValue("@IdMovto", TxtIdMovto.Text)
            xCmd.Connection = Conn
            xCmd.ExecuteReader()
            Cierra_Coneccion()
            Chequea_Total()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonRecDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecDuplicar.Click
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)

            Dim Cmd As New SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            ' IdMovtoDet 0 asks the procedure for a new line. The copy keeps account, classifier,
            ' document type, person, Rut, result center and glosa. It starts with zero debit and
            ' credit, document number 0, VELTEVIK_Fecha as document and due date, and no book
            ' references, so the totals do not change until it is edited.
            Dim xIdMovtoDet As New SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
            xIdMovtoDet.Value = 0
            Cmd.Parameters.Add(xIdMovtoDet)

            Dim xIdmovto As New SqlParameter("@idmovto", SqlDbType.BigInt)
            xIdmovto.Value = Val(TxtIdMovto.Text)
            Cmd.Parameters.Add(xIdmovto)

            Dim Cuenta As New SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
            Cuenta.Value = DGVCuentas.Item("Cuenta", DGVCuentas.CurrentCell.RowIndex).Value
            Cmd.Parameters.Add(Cuenta)

            Dim Clasificador As New SqlParameter("@clasificador", SqlDbType.VarChar, 20)
            Clasificador.Value = DGVCuentas.Item("Clasificador", DGVCuentas.CurrentCell.RowIndex).Value
            Cmd.Parameters.Add(Clasificador)

            Dim TipoDoc As New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            TipoDoc.Value = DGVCuentas.Item("TipoDoc", DGVCuentas.CurrentCell.RowIndex).Value
            Cmd.Parameters.Add(TipoDoc)

            Dim nrodoc As New SqlParameter("@nrodoc", SqlDbType.BigInt)
            nrodoc.Value = 0
            Cmd.Parameters.Add(nrodoc)

            Dim fechadoc As New SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
            fechadoc.Value = VELTEVIK_Fecha
            Cmd.Parameters.Add(fechadoc)

            Dim fechavence As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            fechavence.Value = VELTEVIK_Fecha
            Cmd.Parameters.Add(fechavence)

            Dim IdLibroCabeza As New SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
            IdLibroCabeza.Value = 0
            Cmd.Parameters.Add(IdLibroCabeza)

            Dim IdPer As New SqlParameter("@idper", SqlDbType.BigInt)
            IdPer.Value = DGVCuentas.Item("IdPer", DGVCuentas.CurrentCell.RowIndex).Value
            Cmd.Parameters.Add(IdPer)

            Dim Rut As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            Rut.Value = DGVCuentas.Item("Rut", DGVCuentas.CurrentCell.RowIndex).Value
            Cmd.Parameters.Add(Rut)

            Dim CResultado As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            CResultado.Value = DGVCuentas.Item("CResultado", DGVCuentas.CurrentCell.RowIndex).Value
            Cmd.Parameters.Add(CResultado)

            Dim ParGlosa As New SqlParameter("@glosa", SqlDbType.VarChar, 50)
            ParGlosa.Value = DGVCuentas.Item("Glosa", DGVCuentas.CurrentCell.RowIndex).Value
            Cmd.Parameters.Add(ParGlosa)

            Dim Debe As New SqlParameter("@debe", SqlDbType.Money)
            Debe.Value = 0
            Cmd.Parameters.Add(Debe)

            Dim Haber As New SqlParameter("@haber", SqlDbType.Money)
            Haber.Value = 0
            Cmd.Parameters.Add(Haber)

            Dim IdLibroRef As New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            IdLibroRef.Value = 0
            Cmd.Parameters.Add(IdLibroRef)

            Dim otrouser As New SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt)
            otrouser.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(otrouser)

            Cmd.ExecuteReader()
            Cierra_Coneccion()

            ' The output id of the new line becomes KeyBuscar. Llena_Campos reloads the grid, and
            ' EditarLinea then acts on whatever row is current after that reload.
            KeyBuscar = otrouser.Value
            Llena_Campos()

            EditarLinea()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Compares the totals as Double after CDbl, which follows the current culture. For example,
    ''' "1500" and "1500,00" are equal and clear the warning, while 1000 against 900 shows it. Empty
    ''' text throws.
    ''' </summary>
    Private Sub Chequea_Total()
        If CDbl(TxtTotalDebe.Text) <> CDbl(TxtTotalHaber.Text) Then
            LblAvisoTotal.Text = "Total Debe distinto de Total Haber."
        Else
            LblAvisoTotal.Text = ""
        End If
    End Sub
#End Region

End Class
