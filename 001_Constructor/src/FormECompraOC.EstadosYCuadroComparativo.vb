' Manages a purchase order's approval, termination and line filling, and prints its quotation
' comparison reports. The form passes values to each dialog through shared VELTEVIK_ variables: it
' sets the keys and the action before ShowDialog, and reads results such as VELTEVIK_varstr1 or
' VELTEVIK_varnum1 afterwards. After a dialog that can change the order lines, the form
' recalculates with Suma, then reloads the grid with Llena_Detalle, then refreshes the header with
' Llena_Campos. It also resets the approval status and deletes the approvers. Each database step
' opens the shared Conn with Abre_Coneccion and closes it with Cierra_Coneccion. Option Compare
' Text makes every string comparison here case-insensitive, including the "FP" prefix checks and
' the status checks.
Option Compare Text

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data
Imports Infragistics.Win


Partial Public Class FormECompraOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the approval dialog and saves its outcome. The approver document type comes from the
    ''' first two characters of ComboModoOC: "FP - something" (or "fp", since comparison ignores
    ''' case) uses aTipoDocAprobadores(18), and any other mode uses "O.Compra". The same type is
    ''' passed to CHEQUEA_ESTADOAPROBADO when the dialog returns nothing. The header is saved after
    ''' the dialog whichever way it closes, and InsertarDoc runs only when the final status reads
    ''' "Aprobado".
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim Maprob As FormEEstadosAprob
        Dim xTipoDoc As String
        Maprob = New FormEEstadosAprob

        ' The flag goes into the dialog here and is copied back when the method ends, so the
        ' dialog can change it.
        Maprob.FlagInvitacion = FlagInvitacion

        VELTEVIK_AccionActual = "Editar"

        If Mid(ComboModoOC.Text, 1, 2) = "FP" Then
            xTipoDoc = aTipoDocAprobadores(18)
        Else
            xTipoDoc = "O.Compra"
        End If

        ' The dialog reads these keys: the document type, then the header id and the order number.
        ' Val turns non-numeric text into 0, and "12abc" into 12.
        VELTEVIK_LlaveActual = xTipoDoc
        VELTEVIK_LlaveActual2 = Val(TxtIdOCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroOCObra.Text)
        ' The fourth key is "No" when the order status is "Terminado" and "Si" for any other
        ' status.
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoOC.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' The current status goes in through the same variable the dialog uses to return its
        ' choice.
        VELTEVIK_varstr1 = TxtEstadoAprobado.Text
        Maprob.ShowDialog()

        ' The approval dialog returns the chosen status in VELTEVIK_varstr1. Empty means no choice was
        ' made, so the status is re-read from the database instead of trusting the text box.
        If VELTEVIK_varstr1 <> "" Then
            'hubo cambio 
            If (TxtEstadoAprobado.Text <> VELTEVIK_varstr1) Then
                ' A note is written only when the status really changed, and it records the new
                ' status, the order number and the site.
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                'llama funcion graba cabeza 
                Call Grabar()
                'notas de cambio de estado de aprobacion 
                Call Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " + TxtEstadoAprobado.Text + ". " + "Orden de Compra Nº" + TxtNroOCObra.Text + " " + "Obra:" + TxtObra.Text)
            End If
        Else
            'Busca estado de aprobacion 
            'no toma opcion estaba atras le dio cancelar
            TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, xTipoDoc, TxtIdOCabeza.Text)


        End If

        'llama funcion graba cabeza 
        Call Grabar()

        ' This runs after Grabar, so the header is already stored with the approved status when
        ' InsertarDoc is called.
        If TxtEstadoAprobado.Text = "Aprobado" Then
            Call InsertarDoc()
        End If

        ' Copies the flag back so that a change made inside the dialog is kept on this form.
        FlagInvitacion = Maprob.FlagInvitacion
    End Sub

    ''' <summary>
    ''' Loads the current user's name into TxtSolicita by client and user code. The If(x, "")
    ''' coalescing sends an empty string instead of Nothing as a parameter. If no row comes back,
    ''' the text box keeps its value; a null Nombre becomes an empty string. The method always ends
    ''' by reloading the resource detail grid.
    ''' </summary>
    Private Sub Llena_Solicita()
        Dim cm As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Call Abre_Coneccion(False)
        cm = New SqlClient.SqlCommand
        cm.CommandText = "exec TORVEREX_admin_usuarios_Editar @Cliente, @Usuario"
        cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        cm.Connection = Conn
        dr = cm.ExecuteReader
        If dr.Read = True Then
            TxtSolicita.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
        End If
        ' The reader is closed before the connection, because the shared connection is released by
        ' Cierra_Coneccion.
        dr.Close()
        Call Cierra_Coneccion()

        'llena detalle recursos
        Call Llena_Detalle()
    End Sub

    ''' <summary>
    ''' Fills order lines from the site's working budget. The budget id comes from the site record
    ''' first. If the site is not found, the method shows a message and stops before opening the
    ''' selection dialog. A null IdPptoTrabajo becomes 0, and the dialog still opens with that id.
    ''' </summary>
    Private Sub ButtonLlenarPptoMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarPptoMult.Click
        Dim myform As FormBRecursosPresupuestoOCMult
        Dim xId As Long

        myform = New FormBRecursosPresupuestoOCMult

        'debe obtener id de ppto de trabajo de la obra
        Call Abre_Coneccion(False)
        Dim cm As New SqlClient.SqlCommand
        cm.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cm.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        cm.Connection = Conn
        Dim dr As SqlClient.SqlDataReader
        dr = cm.ExecuteReader
        If dr.Read Then
            xId = IIf(System.DBNull.Value.Equals(dr.Item("IdPptoTrabajo")), 0, dr.Item("IdPptoTrabajo"))
            ' Both branches close the reader and the connection before going on, so the early Exit
            ' Sub leaves nothing open.
            dr.Close()
            Call Cierra_Coneccion()
        Else
            dr.Close()
            Call Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        ' The dialog receives the budget id, the header id, the exchange rate and the
        ' two-character mode prefix, and runs in "Seleccionar" mode.
        VELTEVIK_LlaveActual = xId
        VELTEVIK_LlaveActual2 = TxtIdOCabeza.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        VELTEVIK_LlaveActual4 = Mid(ComboModoOC.Text, 1, 2)
        VELTEVIK_AccionActual = "Seleccionar"

        myform.ShowDialog()

        'llama rutina para obtener sumatoria
        Call Suma()

        'llena detalle
        Call Llena_Detalle()

        ' The lines may have changed, so the approval goes back to the first status in
        ' aEstadoAprobado and the approve button is disabled. The approvers are deleted under the
        ' same document type that ButtonAprobado_Click uses, which keeps the two in step.
        Call Llena_Campos()
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False
        If Mid(ComboModoOC.Text, 1, 2) = "FP" Then
            Borra_Aprobadores(aTipoDocAprobadores(18), Val(TxtIdOCabeza.Text))
        Else
            Borra_Aprobadores("O.Compra", Val(TxtIdOCabeza.Text))
        End If


    End Sub

    ''' <summary>
    ''' Fills order lines from purchase request lines through a multi-select dialog. Afterwards it
    ''' runs the same recalculation and approval reset as the budget path. It passes the header id,
    ''' the exchange rate and the two-character mode, and LlaveActual2 is not assigned here.
    ''' </summary>
    Private Sub ButtonLlenarSRMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarSRMult.Click
        Dim myform As FormBCompraSRRecursosMultOC

        myform = New FormBCompraSRRecursosMultOC

        'Parametros
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdOCabeza.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        VELTEVIK_LlaveActual4 = Mid(ComboModoOC.Text, 1, 2)
        ' The detail checkbox is passed as a Boolean, and LlaveActual8 is set to False for this
        ' dialog.
        VELTEVIK_LlaveActual5 = chkDetalleRecurso.Checked
        VELTEVIK_LlaveActual8 = False

        myform.ShowDialog()

        'llama rutina para obtener sumatoria
        Call Suma()

        'llena detalle
        Call Llena_Detalle()

        Call Llena_Campos()
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False
        If Mid(ComboModoOC.Text, 1, 2) = "FP" Then
            Borra_Aprobadores(aTipoDocAprobadores(18), Val(TxtIdOCabeza.Text))
        Else
            Borra_Aprobadores("O.Compra", Val(TxtIdOCabeza.Text))
        End If

    End Sub

    ''' <summary>
    ''' Fills order lines from quotation lines. Unlike the other two fill paths, this one also
    ''' passes the supplier id, and it passes the full ComboModoOC text rather than only its first
    ''' two characters.
    ''' </summary>
    Private Sub ButtonLlenarSCMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarSCMult.Click
        Dim myform As FormBCompraSCRecursosMultOC

        myform = New FormBCompraSCRecursosMultOC

        'Parametros
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdOCabeza.Text
        VELTEVIK_LlaveActual2 = TxtIdPer.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        VELTEVIK_LlaveActual4 = ComboModoOC.Text
        VELTEVIK_LlaveActual5 = chkDetalleRecurso.Checked

        myform.ShowDialog()

        'llama rutina para obtener sumatoria
        Call Suma()

        'llena detalle
        Call Llena_Detalle()

        Call Llena_Campos()
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False
        If Mid(ComboModoOC.Text, 1, 2) = "FP" Then
            Borra_Aprobadores(aTipoDocAprobadores(18), Val(TxtIdOCabeza.Text))
        Else
            Borra_Aprobadores("O.Compra", Val(TxtIdOCabeza.Text))
        End If

    End Sub

    ''' <summary>
    ''' Switches one order line between terminated and pending. A grid cell must be current and
    ''' selected, or the method shows a message and stops. The confirmation asks to terminate when
    ''' EstadoLinea equals the first entry of aEstadoLinea, and asks to leave the line pending
    ''' otherwise. The stored procedure receives only the line id, so the direction of the change is
    ''' not decided in this method.
    ''' </summary>
    Private Sub ButtonRecTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecTerminar.Click
        'debe pedir confirmacion
        'comprueba si hay seleccionado en grid
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If


        ' KeyBuscar is set before the confirmation, so it holds the line id even when the user
        ' answers No.
        Me.KeyBuscar = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value

        'comprueba estado registro
        If (DGVRecursos.Item("EstadoLinea", DGVRecursos.CurrentCell.RowIndex).Value = aEstadoLinea(0)) Then
            If MsgBox("¿ Esta seguro de dar por Terminada la linea ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            If MsgBox("¿ Esta seguro de dejar Pendiente la linea ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        'Actualiza el estado de la linea 
        Call Abre_Coneccion(False)
        Dim cmd_compoccabeza_Grabar As New SqlClient.SqlCommand("TORVEREX_compocdetalle_Terminar", Conn)
        cmd_compoccabeza_Grabar.CommandType = CommandType.StoredProcedure

        Dim parwIdODetalle As New SqlClient.SqlParameter("@IdODetalle", SqlDbType.BigInt)
        parwIdODetalle.Value = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
        cmd_compoccabeza_Grabar.Parameters.Add(parwIdODetalle)

        ' A failure shows the full exception text. The connection is still closed, and the method
        ' goes on to update statuses and refresh.
        Try
            cmd_compoccabeza_Grabar.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()

        'actualiza estados de recurso
        Call Actualiza_Estados("O.Compra", DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value)

        'llama rutina para obtener sumatoria
        Call Suma()

        'llena detalle
        Call Llena_Detalle()

        'llena campos
        Call Llena_Campos()

    End Sub

    ''' <summary>
    ''' Terminates an approved order or sets it back to pending. Only the status at index 2 of
    ''' aEstadoAprobado passes the first check. An order whose status equals aEstadoDoc(2) gets one
    ''' confirmation to go back to pending. An order at aEstadoDoc(1) gets two warnings, because
    ''' terminating sets ordered quantities equal to received ones. Any other status goes to the
    ''' procedure with no confirmation.
    ''' </summary>
    Private Sub ButtonTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminar.Click
        'Comprobar estado oc aprobada 
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            MsgBox("OC no esta aprobada. No se puede terminar.")
            Exit Sub
        End If

        'confirmacion
        If (TxtEstadoOC.Text = aEstadoDoc(2)) Then
            If MsgBox("¿ Esta seguro de dejar Pendiente la O.Compra ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            'Pendiente
            If (TxtEstadoOC.Text = aEstadoDoc(1)) Then
                If MsgBox("ATENCION. Esta opción dará por terminada la OC inhabilitandola para cualquier otro proceso. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                If MsgBox("Este proceso modificará las cantidades ordenadas dejandolas igual a las recibidas. A su vez, puede variar el valor final de la Orden. ¿ Esta seguro de dar por Terminada la O.Compra ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        Call Abre_Coneccion(False)
        Dim cmd_compoccabeza_Grabar As New SqlClient.SqlCommand("TORVEREX_compoccabeza_Terminar", Conn)

        cmd_compoccabeza_Grabar.CommandType = CommandType.StoredProcedure

        ' The parameters carry the client, company, document type "O.Compra", header id, user and
        ' working date for the stored procedure.
        Dim parwcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
        parwcliente.Value = VELTEVIK_Cliente
        cmd_compoccabeza_Grabar.Parameters.Add(parwcliente)

        Dim parwempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
        parwempresa.Value = VELTEVIK_Empresa
        cmd_compoccabeza_Grabar.Parameters.Add(parwempresa)

        Dim parwtipodoc As New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        parwtipodoc.Value = "O.Compra"
        cmd_compoccabeza_Grabar.Parameters.Add(parwtipodoc)

        Dim parwIdCabeza As New SqlClient.SqlParameter("@IdOCabeza", SqlDbType.BigInt)
        parwIdCabeza.Value = Val(TxtIdOCabeza.Text)
        cmd_compoccabeza_Grabar.Parameters.Add(parwIdCabeza)

        Dim parwwusuario As New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 20)
        parwwusuario.Value = VELTEVIK_Usuario
        cmd_compoccabeza_Grabar.Parameters.Add(parwwusuario)

        ' The date is sent as text of at most 10 characters, taken as VELTEVIK_Fecha holds it.
        Dim parwfecha As New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
        parwfecha.Value = VELTEVIK_Fecha
        cmd_compoccabeza_Grabar.Parameters.Add(parwfecha)

        ' On failure the method closes the connection and leaves. Suma, the termination note and
        ' the header refresh therefore run only after the procedure succeeded.
        Try
            cmd_compoccabeza_Grabar.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Call Cierra_Coneccion()
            Exit Sub
        End Try
        Call Cierra_Coneccion()

        'llama rutina para obtener sumatoria
        Call Suma()

        'Graba notas de terminar rutina 
        Call Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Termina", "Termina Orden de Compra Nº" + TxtNroOCObra.Text + " " + "Obra:" + TxtObra.Text)

        'llena campos
        Call Llena_Campos()

    End Sub

    ''' <summary>
    ''' Opens the received-goods dialog for the selected order line. The dialog is created before
    ''' the selection check, but it is shown only when a selected cell exists. Nothing is refreshed
    ''' after the dialog closes.
    ''' </summary>
    Private Sub ButtonRecRecibidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecRecibidos.Click
        Dim Myform As FormBCompraOCRecursosRecibidos

        Myform = New FormBCompraOCRecursosRecibidos

        'comprueba si hay seleccionado en grid
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        VELTEVIK_LlaveActual = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
        ' The selected line's id, name and resource id plus the order number are handed to the
        ' received-goods dialog through the shared VELTEVIK_ keys.
        Me.KeyBuscar = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = DGVRecursos.Item("Nombre", DGVRecursos.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual3 = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual4 = TxtNroOCObra.Text

        Myform.ShowDialog()
    End Sub

    Private Sub ButtonCuadro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuadro.Click
        Dim Myform As FormBComprasOCAyu

        Myform = New FormBComprasOCAyu

        ' The help dialog opens in "Buscar" mode with the header id in the second key.
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = TxtIdOCabeza.Text

        Myform.ShowDialog()

    End Sub

    ''' <summary>
    ''' Prints the comparison table for the quotation behind the selected order line. It first finds
    ''' the line's quotation detail id, and then that detail's quotation header id. xFlag becomes
    ''' True only when the second lookup finds a row. With no selected cell, only "Cuadro
    ''' comparativo No disponible." is shown. With a missing detail link, the id falls to 0, the
    ''' second lookup fails, and both messages appear.
    ''' </summary>
    Private Sub ButtonCuadroComparativo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuadroComparativo.Click
        Dim cm As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Dim xIdSCotCabeza As Long
        Dim xIdSCotDetalle As Long

        Dim xFlag As Boolean = False

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                Call Abre_Coneccion(False)

                cm = New SqlClient.SqlCommand
                cm.CommandText = "select IdSCotDetalle from CompOCdetalle where IdODetalle=@IdODetalle"
                cm.Parameters.AddWithValue("@IdODetalle", DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value)
                cm.Connection = Conn
                dr = cm.ExecuteReader
                If dr.Read = True Then
                    ' A missing row and a null IdSCotDetalle are both treated as 0.
                    xIdSCotDetalle = IIf(System.DBNull.Value.Equals(dr.Item("IdSCotDetalle")), 0, dr.Item("IdSCotDetalle"))
                Else
                    xIdSCotDetalle = 0
                End If
                dr.Close()

                cm = New SqlClient.SqlCommand
                cm.CommandText = String.Format("select IdSCotCabeza from CompSCdetalle where IdSCotDetalle=" & xIdSCotDetalle)
                cm.Connection = Conn
                dr = cm.ExecuteReader
                If dr.Read = True Then
                    xIdSCotCabeza = IIf(System.DBNull.Value.Equals(dr.Item("IdSCotCabeza")), 0, dr.Item("IdSCotCabeza"))
                    xFlag = True
                Else
                    MsgBox("No encontro Cotización.")
                End If
                dr.Close()

                Call Cierra_Coneccion()
            End If
        End If

        If xFlag = True Then
            'variables 
            Dim myReporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim myForm As New FormInformes

            Dim myreporte_str As String

            ' The main report's file name comes from the "ImpCuadroComparativo" option, and the
            ' report path and ".rpt" are added to it.
            myreporte_str = Lee_Opciones("ImpCuadroComparativo")
            myReporte.Load(VELTEVIK_RutaInformes + "\" + myreporte_str + ".rpt")

            '***************************************************************
            'controla las coneciones
            '***************************************************************
            myReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

            For Each myTable In myReporte.Database.Tables
                With myConnectionInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With

                myTableLogonInfo = myTable.LogOnInfo
                myTableLogonInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogonInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                myTable.Location = VELTEVIK_Conn_bdatos + ".dbo." + myTable.Name
            Next myTable
            '***************************************************************
            'controla las coneciones
            '***************************************************************

            Application.DoEvents()

            ' These names must match the report's parameter fields. The quotation header id picks
            ' the data, and the currency and exchange rate come from the form.
            myReporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myReporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myReporte.SetParameterValue("@IdSCotCabeza", xIdSCotCabeza)
            myReporte.SetParameterValue("@Moneda", TxtMoneda.Text)
            myReporte.SetParameterValue("@cambio", TxtCambio.Text)

            ' The viewer is modal, so the form and the report are disposed only after the user
            ' closes it.
            myForm.CrystalReportViewer1.ReportSource = myReporte
            myForm.ShowDialog()
            myForm.Dispose()
            myReporte.Close()
            myReporte.Dispose()

            'Llama informes opcionales 
            If Cant_Cotizados(xIdSCotCabeza) > 4 Then
                'crea segundo formulario opcion1
                Dim myReporte_ext As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Dim myForm_ext As New FormInformes

                ' The extension reports use fixed file names in the report folder, not an option
                ' value.
                myReporte_ext.Load(VELTEVIK_RutaInformes + "\" + "Imp_CuadroComparativoExt.rpt")

                '***************************************************************
                'controla las coneciones
                '***************************************************************
                myReporte_ext.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                Dim myTable_ext As CrystalDecisions.CrystalReports.Engine.Table
                Dim myConnectionInfo_ext As New CrystalDecisions.Shared.ConnectionInfo()
                Dim myTableLogonInfo_ext As CrystalDecisions.Shared.TableLogOnInfo

                For Each myTable_ext In myReporte_ext.Database.Tables
                    With myConnectionInfo_ext
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With

                    myTableLogonInfo_ext = myTable_ext.LogOnInfo
                    myTableLogonInfo_ext.ConnectionInfo = myConnectionInfo_ext
                    myTable_ext.ApplyLogOnInfo(myTableLogonInfo_ext)

                    myTable_ext.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    myTable_ext.Location = VELTEVIK_Conn_bdatos + ".dbo." + myTable_ext.Name
                Next myTable_ext
                '***************************************************************
                'controla las coneciones
                '***************************************************************

                Application.DoEvents()

                myReporte_ext.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myReporte_ext.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myReporte_ext.SetParameterValue("@IdSCotCabeza", xIdSCotCabeza)
                myReporte_ext.SetParameterValue("@Moneda", TxtMoneda.Text)
                myReporte_ext.SetParameterValue("@cambio", TxtCambio.Text)

                myForm_ext.CrystalReportViewer1.ReportSource = myReporte_ext
                myForm_ext.ShowDialog()
                myForm_ext.Dispose()
                myReporte_ext.Close()
                myReporte_ext.Dispose()

                'Llama informe opcional 2
                If Cant_Cotizados(xIdSCotCabeza) > 8 Then
                    Dim myReporte_ext2 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                    Dim myForm_ext2 As New FormInformes

                    myReporte_ext2.Load(VELTEVIK_RutaInformes + "\" + "Imp_CuadroComparativoExt2.rpt")

                    '***************************************************************
                    'controla las coneciones
                    '***************************************************************
                    myReporte_ext2.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                    Dim myTable_ext2 As CrystalDecisions.CrystalReports.Engine.Table
                    Dim myConnectionInfo_ext2 As New CrystalDecisions.Shared.ConnectionInfo()
                    Dim myTableLogonInfo_ext2 As CrystalDecisions.Shared.TableLogOnInfo

                    For Each myTable_ext2 In myReporte_ext2.Database.Tables
                        With myConnectionInfo_ext2
                            .ServerName = VELTEVIK_Conn_ftp
                            .DatabaseName = VELTEVIK_Conn_bdatos
                            .UserID = VELTEVIK_Conn_usuario
                            .Password = VELTEVIK_Conn_clave
                        End With

                        myTableLogonInfo_ext2 = myTable_ext2.LogOnInfo
                        myTableLogonInfo_ext2.ConnectionInfo = myConnectionInfo_ext2
                        myTable_ext2.ApplyLogOnInfo(myTableLogonInfo_ext2)

                        myTable_ext2.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                        myTable_ext2.Location = VELTEVIK_Conn_bdatos + ".dbo." + myTable_ext2.Name
                    Next myTable_ext2
                    '***************************************************************
                    'controla las coneciones
                    '***************************************************************

                    Application.DoEvents()

                    myReporte_ext2.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                    myReporte_ext2.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                    myReporte_ext2.SetParameterValue("@IdSCotCabeza", xIdSCotCabeza)
                    myReporte_ext2.SetParameterValue("@Moneda", TxtMoneda.Text)
                    myReporte_ext2.SetParameterValue("@cambio", TxtCambio.Text)

                    myForm_ext2.CrystalReportViewer1.ReportSource = myReporte_ext2
                    myForm_ext2.ShowDialog()
                    myForm_ext2.Dispose()
                    myReporte_ext2.Close()
                    myReporte_ext2.Dispose()
                End If
            End If
        Else
            MsgBox("Cuadro comparativo No disponible.")
        End If
    End Sub

    ''' <summary>
    ''' Returns the supplier count for a quotation header through the counting procedure. Client and
    ''' company are sent as parameters, and the quotation id is added to the command text as its
    ''' third argument. A null Cantidad or a missing row gives 0. Before returning, the method also
    ''' reloads the resource detail grid.
    ''' </summary>
    Private Function Cant_Cotizados(ByVal wcot As Long) As Integer
        Dim cm As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Dim xCant As Integer

        Call Abre_Coneccion(False)
        cm = New SqlClient.SqlCommand
        cm.CommandText = "exec TORVEREX_compsccabezaprov_Contar @Cliente, @Empresa," + CStr(wcot)
        cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cm.Connection = Conn
        dr = cm.ExecuteReader
        If dr.Read = True Then
            ' Cantidad is converted to Integer when it is assigned to xCant.
            xCant = IIf(System.DBNull.Value.Equals(dr.Item("Cantidad")), 0, dr.Item("Cantidad"))
        Else
            xCant = 0
        End If
        dr.Close()
        Call Cierra_Coneccion()


        'llena detalle recursos
        Call Llena_Detalle()

        Return xCant


    End Function

    ''' <summary>
    ''' Picks a branch of the order's supplier. The result variables are cleared before the dialog,
    ''' so if the dialog sets nothing the branch becomes 0 and its name becomes empty. The dialog
    ''' receives the supplier id and name and runs in "Seleccionar" mode.
    ''' </summary>
    Private Sub ButtonAyudaSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSuc.Click
        Dim Myform As FormBPersonasSucursal

        Myform = New FormBPersonasSucursal

        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_AccionActual = "Seleccionar"

        Myform.ShowDialog()

        ' The numeric branch code is shown as text in TxtSucursal, and the name comes back in
        ' VELTEVIK_varstr1.
        TxtSucursal.Text = VELTEVIK_varnum1
        TxtNombreSucursal.Text = VELTEVIK_varstr1

    End Sub

End Class
