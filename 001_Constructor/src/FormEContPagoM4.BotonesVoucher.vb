' Handles the toolbar buttons of an accounting voucher form: saving, creating, editing and
' deleting the header, adding, editing and deleting its lines, opening the notes, attachments and
' states dialogs, and printing. Database work goes through the shared connection Conn, which is
' opened with Abre_Coneccion and closed with Cierra_Coneccion around each call. The child dialogs
' get their context from shared VELTEVIK_ variables that are set just before ShowDialog.
' Afterwards the shared WModif_Detalle flag tells this form whether a line changed, so that an
' audit note is written. Line changes are always followed by Suma and then Llena_Campos.
' Chequea_Total sets LblAvisoTotal, and the print button tests that label.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the header fields to the save procedure and reads back the id and number it returns
    ''' through two output parameters. Exceptions are rethrown unchanged to ButtonGrabar_Click.
    ''' </summary>
    Private Sub Grabar()
        Abre_Coneccion(False)
        Dim dt As SqlCommand
        Dim dr As SqlDataReader
        dt = New SqlCommand("TORVEREX_contmovtocabeza_Grabar", Conn)
        dt.CommandType = CommandType.StoredProcedure
        Dim par1 As New SqlParameter("@IdMovto", SqlDbType.BigInt)
        ' Val gives 0 for empty or non-numeric text and reads only the leading digits, so ""
        ' becomes 0 and "12ab" becomes 12.
        par1.Value = Val(TxtIdMovto.Text)
        dt.Parameters.Add(par1)

        Dim par11 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        par11.Value = VELTEVIK_Cliente
        dt.Parameters.Add(par11)

        Dim par12 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        par12.Value = VELTEVIK_Empresa
        dt.Parameters.Add(par12)

        Dim par2 As New SqlParameter("@ano", SqlDbType.Int)
        par2.Value = Year(DTPFecha.Value)
        dt.Parameters.Add(par2)

        Dim par3 As New SqlParameter("@mes", SqlDbType.Int)
        ' The month and the year both come from the date picker, so they belong to the same date.
        par3.Value = Month(DTPFecha.Value)
        dt.Parameters.Add(par3)

        Dim par4 As New SqlParameter("@TipoMovto", SqlDbType.VarChar, 20)
        par4.Value = ComboTipoMovto.Text
        dt.Parameters.Add(par4)

        Dim par5 As New SqlParameter("@NroMovto", SqlDbType.BigInt)
        par5.Value = Val(TxtNroMovto.Text)
        dt.Parameters.Add(par5)

        Dim par6 As New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
        par6.Value = DTPFecha.Value
        dt.Parameters.Add(par6)

        Dim par7 As New SqlParameter("@Glosa", SqlDbType.VarChar, 100)
        par7.Value = TxtGlosa.Text
        dt.Parameters.Add(par7)

        Dim par8 As New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
        par8.Value = TxtEstadoCont.Text
        dt.Parameters.Add(par8)

        Dim par9 As New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
        par9.Value = TxtTipoDigitacion.Text
        dt.Parameters.Add(par9)

        Dim par13 As New SqlParameter("@TotalDebe", SqlDbType.Money)
        ' CDbl throws InvalidCastException on empty or non-numeric text, and that exception leaves
        ' Grabar and is shown by the caller's catch.
        par13.Value = CDbl(TxtTotalDebe.Text)
        dt.Parameters.Add(par13)

        Dim par14 As New SqlParameter("@TotalHaber", SqlDbType.Money)
        par14.Value = CDbl(TxtTotalHaber.Text)
        dt.Parameters.Add(par14)

        Dim par15 As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
        ' This form always sends @IdLibroCabeza as 0.
        par15.Value = 0
        dt.Parameters.Add(par15)

        Dim par16 As New SqlParameter("@IFRS", SqlDbType.VarChar, 2)
        ' The items of cboIFRS are key/value pairs. The key is sent, not the displayed text, and
        ' the parameter size limits it to 2 characters.
        par16.Value = CType(cboIFRS.SelectedItem, KeyValuePair(Of String, String)).Key
        dt.Parameters.Add(par16)

        Dim par10 As New SqlParameter("@IdMovtoAct", SqlDbType.BigInt)
        ' The procedure fills both output parameters, and their values are copied into the text
        ' boxes after the call.
        par10.Direction = ParameterDirection.Output
        dt.Parameters.Add(par10)

        Dim par11a As New SqlParameter("@NroMovtoAct", SqlDbType.BigInt)
        par11a.Direction = ParameterDirection.Output
        dt.Parameters.Add(par11a)

        ' Any failure of the save procedure reaches the caller with its original exception.
        ' ButtonGrabar_Click shows its message and stops before Chequea_Total and the notes.
        Try
            dr = dt.ExecuteReader()
        Catch ex As Exception
            Throw
        End Try

        Cierra_Coneccion()


        ' After a save, TxtIdMovto holds a nonzero id, which the line buttons require before they
        ' open a detail dialog.
        TxtIdMovto.Text = par10.Value
        TxtNroMovto.Text = par11a.Value

        ' MOD_AccionActual, set to "Nuevo" by ButtonNuevo_Click, decides which Activa_Campos state
        ' follows the save.
        If MOD_AccionActual = "Nuevo" Then
            Activa_Campos(2)
        Else
            Activa_Campos(3)
        End If

    End Sub


    'Funciones 

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Wvalido collects the validation result. A missing type shows its message without
        ' exiting, so the period warning below can still appear before the save is skipped.
        Dim Wvalido As Boolean = True

        ' A closed period stops the handler before any validation runs.
        If booPeriodoLVoucher = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If ComboTipoMovto.Text = "" Then
            MsgBox("Debe agregar Tipo Movimiento.")
            Wvalido = False
        End If

        ' This is only a warning and the save continues. Both month and year are compared.
        If Month(DTPFecha.Value) <> Month(VELTEVIK_Fecha) Or Year(DTPFecha.Value) <> Year(VELTEVIK_Fecha) Then
            MsgBox("Atencion. Esta grabando movimiento en otro periodo distinto del actual,")
        End If

        If Wvalido = True Then 'Aca controla los datos que necesito para grabar
            Try
                Grabar()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            ' This runs only after a successful save and refreshes the balance warning from the
            ' total text boxes.
            Chequea_Total()
            If MOD_AccionActual = "Nuevo" Then
                ' Only a new voucher gets Graba_Aprobadores. Both branches write a note built from
                ' the type and number; for example, type "Ingreso" and number "15" give "Crea
                ' Ingreso Nº15".
                Graba_Aprobadores("", "Movto Cont.", Val(TxtIdMovto.Text), 0)
                Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Crea", "Crea " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            Else
                Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modifica", "Modifica " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            End If


        End If
    End Sub


    ''' <summary>
    ''' Clears the header id and xidmovtodet before Inicia_campos and Llena_Campos run, so both see
    ''' the cleared keys. MOD_AccionActual "Nuevo" later drives the branches in Grabar and
    ''' ButtonGrabar_Click.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If booPeriodoLVoucher = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        TxtIdMovto.Text = 0
        xidmovtodet = 0
        MOD_AccionActual = "Nuevo"

        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If booPeriodoLVoucher = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        ' Automatic vouchers, where TxtTipoDigitacion equals aTipoDigitacion(1), can be edited
        ' only when the option reads exactly "Si". Any other value, including an empty one, keeps
        ' the block.
        If Lee_Opciones("ModificaVouchersAut") <> "Si" Then
            '2004-07-06
            If TxtTipoDigitacion.Text = aTipoDigitacion(1) Then
                MsgBox("Digitacion Automatica. No se puede Modificar.")
                Exit Sub
            End If
        End If

        ' This is the same field state that Grabar sets after saving a new voucher.
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If booPeriodoLVoucher = True Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        ' Deletion is refused while any line is reconciled, and this check runs before the
        ' confirmation prompt.
        If Chequea_Conciliados() = True Then
            MsgBox("Movimiento con lineas conciliadas. Debe desconciliar antes de eliminar.")
            Exit Sub
        End If

        ' MsgBox style 4 shows Yes and No buttons, and only No cancels.
        If MsgBox("¿ Esta seguro de Eliminar ?", 4) = vbNo Then Exit Sub

        Try
            Dim dt As SqlCommand
            Dim dr As SqlDataReader

            Abre_Coneccion(False)

            dt = New SqlCommand("TORVEREX_contmovtocabeza_Eliminar", Conn)
            dt.CommandType = CommandType.StoredProcedure
            Dim par1 As New SqlParameter("@IdMovto", SqlDbType.BigInt)
            par1.Value = Val(TxtIdMovto.Text)
            dt.Parameters.Add(par1)

            dr = dt.ExecuteReader()
            Cierra_Coneccion()

            ' The note uses the id that is still in TxtIdMovto, and the form then closes. If any
            ' step fails, the full exception text is shown and the form stays open.
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Elimina", "Elimina " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the search procedure returns at least one row for the voucher id. The
    ''' contents of the row are not examined.
    ''' </summary>
    Private Function Chequea_Conciliados() As Boolean
        Abre_Coneccion(False)
        Dim dr As SqlDataReader
        Dim dt2 As SqlClient.SqlCommand = New SqlClient.SqlCommand()

        ' Val turns the id text into a number, so the command reads, for example, "exec
        ' TORVEREX_contmovtodetalle_buscarconcil 27", or ends in 0 when the box is empty.
        dt2.CommandText = String.Format("exec TORVEREX_contmovtodetalle_buscarconcil " & Val(TxtIdMovto.Text))
        dt2.Connection = Conn
        dr = dt2.ExecuteReader()

        If dr.Read Then
            Chequea_Conciliados = True
        Else
            Chequea_Conciliados = False
        End If
        dr.Close()

        Cierra_Coneccion()
    End Function

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        ' An id of 0 means the header has not been saved. ButtonNuevo_Click sets 0 and Grabar
        ' replaces it with the stored id.
        If Val(TxtIdMovto.Text) = 0 Then
            MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
            Exit Sub
        End If
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Sets the shared context before the modal dialog opens: action "Nuevo", line key 0, the
    ''' header id and the header date. WModif_Detalle is reset after the note, so the next dialog
    ''' starts from False.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim WdetalleRec As New FormEContMovEdit

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdMovto.Text
        VELTEVIK_LlaveActual3 = DTPFecha.Value

        WdetalleRec.ShowDialog()

        If WModif_Detalle = True Then
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Rec.", "Modifica Recursos de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If

        ' Suma runs before Llena_Campos in every line action of this form.
        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        EditarLinea()
    End Sub
    Private Sub EditarLinea()
        Dim WdetalleEdi As New FormEContMovEdit


        ' A line must be both current and selected; a missing current cell and an unselected one
        ' give the same message.
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then
            Else
                MsgBox("Debe seleccionar un registro.") : Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.") : Exit Sub
        End If


        VELTEVIK_AccionActual = "Editar"
        ' The IdMovtoDet of the current row goes both to the dialog key and to KeyBuscar.
        VELTEVIK_LlaveActual = DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
        KeyBuscar = DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value

        VELTEVIK_LlaveActual2 = TxtIdMovto.Text
        VELTEVIK_LlaveActual3 = DTPFecha.Value
        WdetalleEdi.ShowDialog()

        If WModif_Detalle = True Then
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Cta.", "Modifica Cuentas de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If

        Suma()
        Llena_Campos()
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click

        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then
            Else
                MsgBox("Debe seleccionar un registro.") : Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.") : Exit Sub
        End If

        ' KeyBuscar is taken before the confirmation prompt, while eliminar reads the IdMovtoDet
        ' again from the current cell.
        KeyBuscar = DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
        If MsgBox("¿ Esta seguro de Eliminar ?", 4) = vbNo Then Exit Sub

        eliminar()
        KeyBuscar = KeyBuscar + 1
        Suma()
        Llena_Campos()

    End Sub

    ''' <summary>
    ''' Deletes the current grid line through the procedure and sets WModif_Detalle. It then runs
    ''' two follow-up statements keyed by the deleted line's IdMovtoDet, each on its own open and
    ''' close of the connection. If a later step fails, the earlier steps stay done, and the flag,
    ''' once set, still produces the note.
    ''' </summary>
    Private Sub eliminar()
        Try
            Dim dt As SqlCommand
            Dim dr As SqlDataReader

            Abre_Coneccion(False)

            dt = New SqlCommand("TORVEREX_contmovtodetalle_Eliminar", Conn)
            dt.CommandType = CommandType.StoredProcedure
            Dim par1 As New SqlParameter("@IdMovtoDet", SqlDbType.BigInt)

            par1.Value = DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value
            dt.Parameters.Add(par1)

            dr = dt.ExecuteReader()
            WModif_Detalle = True
            Cierra_Coneccion()

            ' The grid is not refreshed between the delete and this read, so the current row still
            ' gives the deleted line's id.
            xidmovtodet = DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value

            ' Integracion. Marca los documentos
            Abre_Coneccion(False)

            Dim dt2 As SqlClient.SqlCommand = New SqlClient.SqlCommand()
            ' Cliente and empresa are passed as parameters, and & "" turns Nothing into an empty
            ' string. The third argument is an empty string and the line id is appended as text.
            dt2.CommandText = String.Format("exec TORVEREX_VITesoreriaDetPago_CambiaEstado @cliente,@empresa,''," & xidmovtodet.ToString)
            dt2.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            dt2.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            dt2.Connection = Conn
            dt2.ExecuteNonQuery()
            Cierra_Coneccion()

            Abre_Coneccion(False)

            Dim dt3 As SqlClient.SqlCommand = New SqlClient.SqlCommand()
            ' Clears IdRef in the VentaPago rows that pointed to the deleted line; for example,
            ' rows with IdRef 40 get ''.
            dt3.CommandText = String.Format("update VentaPago set IdRef='' where IdRef=" & xidmovtodet.ToString)
            dt3.Connection = Conn
            dt3.ExecuteNonQuery()
            Cierra_Coneccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' A deleted line sets the flag above, so the deletion gets its note.
        If WModif_Detalle = True Then
            Graba_Notas("Movto Cont.", Val(TxtIdMovto.Text), "Modif.Cta.", "Modifica Cuentas de " & ComboTipoMovto.Text & " Nº" & TxtNroMovto.Text)
            WModif_Detalle = False
        End If
    End Sub

    ''' <summary>
    ''' The notes, attachments and states dialogs each receive "Movto Cont." and the header id
    ''' through the shared variables.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim Wform As New FormEAuditoria

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""

        Wform.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim Wform As New FormEAdjuntos

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)

        ' The result of Valida_Usuario for "H1" with 3 and with 4 reaches the attachments form as
        ' the strings "Si" or "No".
        Wform.MOD_EDITA = IIf(Valida_Usuario("H1", 3), "Si", "No")
        Wform.MOD_ELIMINA = IIf(Valida_Usuario("H1", 4), "Si", "No")

        Wform.ShowDialog()


    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim Wform As New FormEEstados

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Movto Cont."
        VELTEVIK_LlaveActual2 = Val(TxtIdMovto.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroMovto.Text)

        Wform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs the sum procedure for cliente, empresa and the header id, without reading the returned
    ''' reader. Chequea_Total then checks the total text boxes, and any error, including a failed
    ''' parse of the totals, is shown with its full text.
    ''' </summary>
    Private Sub Suma()
        Try
            Dim dr As SqlDataReader
            Dim dt As SqlClient.SqlCommand = New SqlClient.SqlCommand()

            Abre_Coneccion(False)

            dt.CommandText = String.Format("exec TORVEREX_contmovtocabeza_Suma @cliente,@empresa," & Val(TxtIdMovto.Text))
            dt.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            dt.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            dt.Connection = Conn
            dr = dt.ExecuteReader()
            Cierra_Coneccion()

            Chequea_Total()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Chequea_Total()
        ' Both totals are parsed as Double and compared exactly, so "1500" and "1500.00" count as
        ' equal. Empty text makes CDbl throw.
        If CDbl(TxtTotalDebe.Text) = CDbl(TxtTotalHaber.Text) Then
            LblAvisoTotal.Text = ""
        Else
            ' ButtonImprimir1_Click compares against this exact text, so both strings must change
            ' together.
            LblAvisoTotal.Text = "Total Debe distinto de Total Haber."
        End If
    End Sub

    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click

        ' Printing is blocked while the warning label shows the unbalanced totals message.
        If LblAvisoTotal.Text = "Total Debe distinto de Total Haber." Then
            MsgBox("Total Descuadrados. No se puede imprimir.")
            Exit Sub
        End If

        Dim vNombre As String
        Dim WReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Info As New FormInformes

        ' The report file depends on VELTEVIK_Pais, and both spellings of Peru are accepted. The name
        ' starts with a backslash, so VELTEVIK_RutaInformes is joined without one at its end.
        Select Case VELTEVIK_Pais
            Case "Peru", "Perú"
                vNombre = "\Imp_MovtoContable_PE.rpt"
            Case "Mexico"
                vNombre = "\Imp_MovtoContable_MX.rpt"
            Case Else
                vNombre = "\Imp_MovtoContable.rpt"
        End Select

        WReport.Load(VELTEVIK_RutaInformes + vNombre)
        WReport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        'Actualiza nombre Base de Datos 
        Dim Info1 As New ConnectionInfo
        Dim tblc As CrystalDecisions.CrystalReports.Engine.Table
        ' For each report table, the server, database, user and password are applied from the
        ' shared settings. Location becomes "<database>.dbo.<table>" so the report reads from the
        ' configured database. Info1 is one ConnectionInfo object that is reused and refilled on
        ' every pass.
        For Each tblc In WReport.Database.Tables
            Dim NewTableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo = tblc.LogOnInfo
            Info1.ServerName = VELTEVIK_Conn_ftp
            Info1.DatabaseName = VELTEVIK_Conn_bdatos
            Info1.UserID = VELTEVIK_Conn_usuario
            Info1.Password = VELTEVIK_Conn_clave
            NewTableLogOnInfo.ConnectionInfo = Info1
            tblc.ApplyLogOnInfo(NewTableLogOnInfo)
            tblc.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tblc.Location = VELTEVIK_Conn_bdatos & ".dbo." & tblc.Name
        Next


        ' The report receives the header id as the text held in TxtIdMovto.
        WReport.SetParameterValue("@IdMovto", TxtIdMovto.Text)

        Info.CrystalReportViewer1.ReportSource = WReport
        Info.ShowDialog()

        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after viewing.
        WReport.Close()
        WReport.Dispose()

    End Sub


    Private Sub DTPFecha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFecha.ValueChanged
        ' TxtMes follows the month of the picker; any day in month 7 shows 7.
        TxtMes.Text = Month(DTPFecha.Value)
    End Sub


    ''' <summary>
    ''' Requires a saved header and a selected row in DGVBuscar. Graba_Linea runs only when
    ''' CHEQUEA_LINEA returns exactly "No"; any other value shows the already-inserted message.
    ''' </summary>
    Private Sub ButtonInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertar.Click
        Dim Wdetalle As New FormEContMovEdit

        If Val(TxtIdMovto.Text) = 0 Then
            MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
            Exit Sub
        End If

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If CHEQUEA_LINEA() = "No" Then

                    Graba_Linea()
                    Suma()
                    Llena_Campos()

                Else
                    MsgBox("ATENCION. Este documento ya fue insertado")
                End If
            Else
                MsgBox("Debe seleccionar un registro.") : Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.") : Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Runs the same checks and the same Graba_Linea, Suma and Llena_Campos sequence as
    ''' ButtonInsertar_Click.
    ''' </summary>
    Private Sub INSERTAR()
        Dim Wdetalle As New FormEContMovEdit

        If Val(TxtIdMovto.Text) = 0 Then
            MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
            Exit Sub
        End If

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If CHEQUEA_LINEA() = "No" Then

                    Graba_Linea()
                    Suma()
                    Llena_Campos()

                Else
                    MsgBox("ATENCION. Este documento ya fue insertado")
                End If
            Else
                MsgBox("Debe seleccionar un registro.") : Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.") : Exit Sub
        End If

    End Sub

End Class
