' Drives editing of an accounting movement whose header is in text boxes and whose detail lines
' are in DGVCuentas: it edits or deletes the header, adds, edits or deletes detail lines, inserts
' rows picked from DGVBuscar, and opens the notes, attachments, status and print screens. Dialogs
' take no arguments, so every caller sets the shared VELTEVIK_ action and key values right before
' ShowDialog. Each detail change ends with Suma, which has the server recompute the totals and
' then runs Chequea_Total, followed by Llena_Campos to reload the screen. The warning label that
' Chequea_Total sets is what later blocks printing. Option Compare Text makes every string
' comparison below case-insensitive, so "si" matches "Si".
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEContPagoM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the closed period first and the automatic-entry rule second; only when both pass are
    ''' the header fields opened for editing.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        If booPeriodoLVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If


        ' Aqui si se puede modificar o Eliminar o Insertar
        If Lee_Opciones("ModificaVouchersAut") <> "Si" Then
            ' This check runs only when the ModificaVouchersAut option is not "Si". An entry whose
            ' typing type equals aTipoDigitacion(1) is then locked.
            If TxtTipoDigitacion.Text = aTipoDigitacion(1) Then
                MsgBox("Digitacion Automatica. No se puede Modificar.")
                Exit Sub
            End If
        End If
        Activa_Campos(2)

    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: closed period, reconciled lines, user confirmation, then the
    ''' stored-procedure delete, the audit note and closing the form. Any failed check exits before
    ''' the database is touched.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If booPeriodoLVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        ' Antes de Eliminar, se debe verificar que no esté conciliado
        If Chequea_Conciliados() Then
            MsgBox("Movimiento con lineas conciliadas. Debe desconciliar antes de eliminar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' An exception from the delete or the note shows the full exception text and leaves the
        ' form open. Close only runs after both have succeeded.
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlClient.SqlCommand("TORVEREX_contmovtocabeza_Eliminar", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            Dim ParamIdMovto As New SqlClient.SqlParameter("@IdMovto", SqlDbType.BigInt)
            ' Val turns a blank or non-numeric id into 0, so an unsaved header sends 0.
            ParamIdMovto.Value = Val(TxtIdMovto.Text)
            Comando.Parameters.Add(ParamIdMovto)

            Comando.ExecuteReader()

            Cierra_Coneccion()

            ' The note is written after the connection is closed and uses the header id and number
            ' that are still shown on the form.
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Elimina", "Elimina " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)

            Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Returns True when the reconciliation search returns at least one row for this movement id,
    ''' and False when it returns none.
    ''' </summary>
    Private Function Chequea_Conciliados() As Boolean

        Abre_Coneccion(False)

        Dim sExecute As SqlClient.SqlCommand
        Dim sreader As SqlClient.SqlDataReader
        Dim Ssql As String

        sExecute = New SqlClient.SqlCommand
        ' The id goes through Val, so only a number can be appended to the exec text.
        Ssql = String.Format("exec TORVEREX_contmovtodetalle_buscarconcil " & Val(TxtIdMovto.Text))
        sExecute.CommandText = Ssql
        sExecute.Connection = Conn

        sreader = sExecute.ExecuteReader()
        If sreader.Read = True Then
            Chequea_Conciliados = True
        Else
            Chequea_Conciliados = False
        End If
        sreader.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Detail lines need a saved header, and an id of 0 means the header has not been saved yet.
    ''' </summary>
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        If Val(TxtIdMovto.Text) = 0 Then
            MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
            Exit Sub
        End If
        Nueva_Linea()
    End Sub

    Private Sub Nueva_Linea()
        Dim f = New FormEContMovEdit

        ' The dialog receives no arguments. The action and keys go through the shared VELTEVIK_ values,
        ' so they must be set right before ShowDialog and are overwritten by the next screen that
        ' sets them.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' The second key is the header id as text, and the third is the movement date, which the
        ' dialog can use for the new line.
        VELTEVIK_LlaveActual2 = TxtIdMovto.Text
        VELTEVIK_LlaveActual3 = DTPFecha.Value

        ' ShowDialog blocks, so the note, the total and the reload below run only after the dialog
        ' is closed.
        f.ShowDialog()

        ' WModif_Detalle is set True when the form loads and when a line is deleted. It is reset after the note so that a
        ' later edit is logged only if it is flagged again.
        If WModif_Detalle Then
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If

        ' Suma must come before Llena_Campos so that the reload shows the totals the server has
        ' just recomputed.
        Suma()
        Llena_Campos()

    End Sub


    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        EditarLinea()
    End Sub


    ''' <summary>
    ''' Follows the same dialog pattern as Nueva_Linea, but passes "Editar" and the selected line's
    ''' IdMovtoDet as the main key.
    ''' </summary>
    Private Sub EditarLinea()

        Dim f = New FormEContMovEdit

        If IsNothing(DGVCuentas.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        ' A grid can have a current cell that is not selected, so both checks are needed before
        ' reading the row.
        If DGVCuentas.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
        ' KeyBuscar also receives the selected line's IdMovtoDet, matching the key passed to the
        ' dialog.
        KeyBuscar = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = TxtIdMovto.Text
        VELTEVIK_LlaveActual3 = DTPFecha.Value

        f.ShowDialog()

        If WModif_Detalle Then
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Cta.", "Modifica Cuentas de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If

        Suma()
        Llena_Campos()

    End Sub
    ''' <summary>
    ''' Needs the same two selection checks as EditarLinea, because eliminar reads the row from
    ''' CurrentCell again without checking it.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click

        If IsNothing(DGVCuentas.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        If DGVCuentas.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        KeyBuscar = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' eliminar takes the line id from the current cell, not from KeyBuscar, so the selection
        ' must not change between the confirmation and this call.
        eliminar()

        KeyBuscar = KeyBuscar + 1
        Suma()
        Llena_Campos()

    End Sub

    ''' <summary>
    ''' Deletes the selected detail line through a stored procedure and logs a "Modif.Cta." note
    ''' only when the delete did not throw.
    ''' </summary>
    Private Sub eliminar()

        Abre_Coneccion(False)

        Dim Comando As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_Eliminar", Conn)
        Comando.CommandType = CommandType.StoredProcedure
        Dim ParamIdMovtoDet As New SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
        ParamIdMovtoDet.Value = DGVCuentas.Item("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
        Comando.Parameters.Add(ParamIdMovtoDet)

        Try
            Comando.ExecuteReader()
            ' The flag is set only after a successful execute, so a failed delete shows the error
            ' and writes no note.
            WModif_Detalle = True

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Sits outside the Try, so the connection is closed whether the delete succeeded or
        ' failed.
        Cierra_Coneccion()

        If WModif_Detalle Then
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Cta.", "Modifica Cuentas de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If

    End Sub

    ''' <summary>
    ''' "Movto Cont." with the header id is the same category and key that Graba_Notas uses, so the
    ''' audit screen can show this movement's notes.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click

        Dim f = New FormEAuditoria

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""

        f.ShowDialog()

    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim f = New FormEAdjuntos

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)

        ' Edit and delete rights in the attachments screen come from Valida_Usuario checks on "H1"
        ' with 3 and 4, passed as "Si" or "No" strings.
        f.MOD_EDITA = IIf(Valida_Usuario("H1", 3), "Si", "No")
        f.MOD_ELIMINA = IIf(Valida_Usuario("H1", 4), "Si", "No")

        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Passes both the internal id and the displayed movement number as keys to the status screen.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click

        Dim f = New FormEEstados

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroMovto.Text)

        f.ShowDialog()

    End Sub


    ''' <summary>
    ''' Has the server recompute this movement's totals and then compares the debit and credit
    ''' boxes. Any failure, including a conversion in Chequea_Total, is caught here and shown as a
    ''' message.
    ''' </summary>
    Private Sub Suma()

        Try
            Abre_Coneccion(False)

            Dim sExecute As SqlClient.SqlCommand
            Dim Ssql As String

            sExecute = New SqlClient.SqlCommand
            ' Cliente and Empresa are sent as parameters, while the id is appended as Val's
            ' number. The reader that comes back is not read.
            Ssql = "exec TORVEREX_contmovtocabeza_Suma @Cliente,@Empresa," & Val(TxtIdMovto.Text)
            sExecute.CommandText = Ssql
            ' A Nothing client or company is sent as an empty string.
            sExecute.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            sExecute.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            sExecute.Connection = Conn

            sExecute.ExecuteReader()

            Cierra_Coneccion()

            Chequea_Total()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sets or clears the imbalance warning. For example, with a debit of 1500 and a credit of 1200
    ''' the label is set, and with both at 1500 it is cleared.
    ''' </summary>
    Private Sub Chequea_Total()

        ' CDbl throws on blank or non-numeric text, so both total boxes must hold numbers.
        If CDbl(TxtTotalDebe.Text) <> CDbl(TxtTotalHaber.Text) Then
            LblAvisoTotal.Text = "Total Debe distinto de Total Haber."
            Exit Sub
        End If

        LblAvisoTotal.Text = ""

    End Sub

    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click

        ' The print is blocked by comparing the label text, so this message must stay identical to
        ' the one written in Chequea_Total.
        If LblAvisoTotal.Text = "Total Debe distinto de Total Haber." Then
            MsgBox("Total Descuadrados. No se puede imprimir.")
            Exit Sub
        End If

        Dim rs As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f = New FormInformes

        Dim RutaRpt As String
        ' Under Option Compare Text, "PERU" or "méxico" still match their cases. Any other
        ' country, including an empty one, gets the generic report.
        Select Case VELTEVIK_Pais

            Case "Peru", "Perú"
                RutaRpt = "\Imp_MovtoContable_PE.rpt"

            Case "Mexico"
                RutaRpt = "\Imp_MovtoContable_MX.rpt"

            Case Else
                RutaRpt = "\Imp_MovtoContable.rpt"

        End Select


        ' Each report path already starts with a backslash and is appended directly to
        ' VELTEVIK_RutaInformes.
        rs.Load(VELTEVIK_RutaInformes & RutaRpt)
        rs.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim conInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim tblObjeto As CrystalDecisions.CrystalReports.Engine.Table
        ' The same server, database and credentials are applied to every table in the report, so
        ' the report reads from the current connection's database.
        For Each tblObjeto In rs.Database.Tables
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo

            conInfo.ServerName = VELTEVIK_Conn_ftp
            conInfo.DatabaseName = VELTEVIK_Conn_bdatos
            conInfo.UserID = VELTEVIK_Conn_usuario
            conInfo.Password = VELTEVIK_Conn_clave

            TableLogOnInfo = tblObjeto.LogOnInfo

            TableLogOnInfo.ConnectionInfo = conInfo
            tblObjeto.ApplyLogOnInfo(TableLogOnInfo)

            tblObjeto.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Each table is pointed at the current database, so a table named T is read from
            ' VELTEVIK_Conn_bdatos & ".dbo.T" whatever database the report was designed on.
            tblObjeto.Location = VELTEVIK_Conn_bdatos & ".dbo." & tblObjeto.Name

        Next

        ' The report is filtered to this movement through its @IdMovto parameter, which receives
        ' the id as text.
        rs.SetParameterValue("@IdMovto", TxtIdMovto.Text)

        f.CrystalReportViewer1.ReportSource = rs

        ' The report document is closed and disposed only after the modal viewer returns, because
        ' the viewer uses it while it is shown.
        f.ShowDialog()
        rs.Close()
        rs.Dispose()

    End Sub

    ''' <summary>
    ''' TxtMes always follows the chosen date's month number, from 1 to 12.
    ''' </summary>
    Private Sub DTPFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFecha.ValueChanged
        TxtMes.Text = Month(DTPFecha.Value)
    End Sub

    ''' <summary>
    ''' Adds the selected DGVBuscar row as a detail line. It requires a saved header and a selected
    ''' row, then checks for duplicates and validates the payment before Graba_Linea, Suma and
    ''' Llena_Campos run.
    ''' </summary>
    Private Sub ButtonInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertar.Click
        If Val(TxtIdMovto.Text) = 0 Then
            MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
            Exit Sub
        End If

        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        If DGVBuscar.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        ' Chequeamos que la linea que está en DGVBuscar NO esté ya insertada en LibroMov
        If CHEQUEA_LINEA() = "No" Then

            ' Valida_Pago receives the row's document type, number, Rut, 0 and date. When it
            ' returns False the insert stops without a message from this code.
            If Not Valida_Pago(DGVBuscar.Item("TipoDoc1", DGVBuscar.CurrentCell.RowIndex).Value, _
                             DGVBuscar.Item("NroDoc1", DGVBuscar.CurrentCell.RowIndex).Value, _
                             DGVBuscar.Item("Rut1", DGVBuscar.CurrentCell.RowIndex).Value, _
                             0, _
                             DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value) Then
                Exit Sub
            End If

            Graba_Linea()
            Suma()
            Llena_Campos()

        Else

            ' This branch also runs when CHEQUEA_LINEA failed, because its error path returns
            ' "Si".
            MsgBox("ATENCION. Este documento ya fue insertado")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Runs the same checks and insert sequence as ButtonInsertar_Click.
    ''' </summary>
    Private Sub INSERTAR()

        If Val(TxtIdMovto.Text) = 0 Then
            MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
            Exit Sub
        End If

        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        If DGVBuscar.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        ' Chequeamos que la linea que está en DGVBuscar NO esté ya insertada en LibroMov
        If CHEQUEA_LINEA() = "No" Then

            If Not Valida_Pago(DGVBuscar.Item("TipoDoc1", DGVBuscar.CurrentCell.RowIndex).Value, _
                             DGVBuscar.Item("NroDoc1", DGVBuscar.CurrentCell.RowIndex).Value, _
                             DGVBuscar.Item("Rut1", DGVBuscar.CurrentCell.RowIndex).Value, _
                             0, _
                             DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value) Then
                Exit Sub
            End If

            Graba_Linea()
            Suma()
            Llena_Campos()

        Else

            MsgBox("ATENCION. Este documento ya fue insertado")
            Exit Sub
        End If
    End Sub
    Private Function CHEQUEA_LINEA() As String

        Try
            Abre_Coneccion(False)

            Dim Comando As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_ChequeaInsert", Conn)
            Comando.CommandType = CommandType.StoredProcedure

            Dim Param_idmovto As New SqlClient.SqlParameter("@idmovto", SqlDbType.BigInt)
            Param_idmovto.Value = Val(TxtIdMovto.Text)
            Comando.Parameters.Add(Param_idmovto)

            Dim ParamCuenta As New SqlClient.SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
            ParamCuenta.Value = DGVBuscar.Item("Cuenta1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamCuenta)

            Dim ParamClasificador As New SqlClient.SqlParameter("@clasificador", SqlDbType.VarChar, 20)
            ParamClasificador.Value = DGVBuscar.Item("Clasificador1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamClasificador)

            Dim ParamTipoDoc As New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            ParamTipoDoc.Value = DGVBuscar.Item("TipoDoc1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamTipoDoc)

            Dim ParamNroDoc As New SqlClient.SqlParameter("@nrodoc", SqlDbType.BigInt)
            ParamNroDoc.Value = DGVBuscar.Item("NroDoc1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamNroDoc)

            Dim ParamFechaDoc As New SqlClient.SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
            ParamFechaDoc.Value = DGVBuscar.Item("FechaDoc1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamFechaDoc)

            Dim ParamFechaVence As New SqlClient.SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            ParamFechaVence.Value = DGVBuscar.Item("FechaVence1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamFechaVence)

            Dim ParamIdLibroCabeza As New SqlClient.SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
            ParamIdLibroCabeza.Value = DGVBuscar.Item("IdLibroCabeza1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamIdLibroCabeza)


            Dim ParamIdPer As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            ParamIdPer.Value = DGVBuscar.Item("IdPer1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamIdPer)

            Dim ParamRut As New SqlClient.SqlParameter("@rut", SqlDbType.VarChar, 30)
            ParamRut.Value = DGVBuscar.Item("Rut1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamRut)

            Dim ParamCResultado As New SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            ParamCResultado.Value = DGVBuscar.Item("CResultado1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamCResultado)

            Dim ParamGlosa As New SqlClient.SqlParameter("@glosa", SqlDbType.VarChar, 100)
            ParamGlosa.Value = DGVBuscar.Item("Glosa1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamGlosa)

            Dim ParamHaber As New SqlClient.SqlParameter("@debe", SqlDbType.Money)
            ParamHaber.Value = DGVBuscar.Item("Haber1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamHaber)

            Dim ParamDebe As New SqlClient.SqlParameter("@haber", SqlDbType.Money)
            ParamDebe.Value = DGVBuscar.Item("Debe1", DGVBuscar.CurrentCell.RowIndex).Value
            Comando.Parameters.Add(ParamDebe)

            Dim ParamIdLibroRef As New SqlClient.SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            ' The reference book id is always sent as 0.
            ParamIdLibroRef.Value = 0
            Comando.Parameters.Add(ParamIdLibroRef)

            ' The procedure writes its answer to this output parameter, which is read after
            ' execution.
            Dim ParamResultado As New SqlClient.SqlParameter("@Resultado", SqlDbType.VarChar, 10)
            ParamResultado.Direction = ParameterDirection.Output
            Comando.Parameters.Add(ParamResultado)

            Comando.ExecuteReader()

            Cierra_Coneccion()

            CHEQUEA_LINEA = DGVBuscar.Item("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value

            ' The function's value is the procedure's output, and it replaces the value taken from
            ' the IdMovto1 cell on the line above.
            CHEQUEA_LINEA = ParamResultado.Value

        Catch ex As Exception
            MsgBox(ex.ToString)
            CHEQUEA_LINEA = "Si"
        End Try

    End Function

End Class
