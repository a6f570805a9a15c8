' Handles the printing, approval, state-change and detail-filling actions of a quotation request
' form, mostly through modal dialogs and shared VELTEVIK_ globals. Each print loads a Crystal
' Reports .rpt chosen by a regional suffix, points every report table at the configured database
' and passes the current request's ids as parameters. Dialogs read their input from
' VELTEVIK_AccionActual and the VELTEVIK_LlaveActual fields, so these are set just before
' ShowDialog; some dialogs return results through VELTEVIK_varstr1 or flags such as
' WModif_Detalle1 and FlagInvitacion, which are read afterwards. State changes go through Grabar,
' and Graba_Notas runs only when W_Grabado is set. Option Compare Text makes string comparisons
' with = and <> case-insensitive, so "terminado" matches "Terminado".
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormECompraSC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the quotation for the provider row that has the current cell, and afterwards may send
    ''' the invitation to all providers.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        'Imprime Cotizacion del proveedor seleccionado
        Dim rutarpt As String
        Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim Invitacion As Boolean

        ' A selection needs both a current cell and that cell to be selected; either failure shows
        ' the same message.
        If Not IsNothing(DGVProveedores.CurrentCell) Then
            If DGVProveedores.CurrentCell.Selected = True Then
                ' KeyBuscar1 receives the chosen provider-line id and is left set after the
                ' handler ends.
                KeyBuscar1 = DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value
                Dim rdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Dim ofrm As New FormInformes()
                ' When the approval state equals aEstadoAprobado(2), the "CF" layout is used
                ' instead of the plain one.
                If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                    ' The suffix is empty when VELTEVIK_SiglaInternet is ".CL" in any case;
                    ' otherwise its dots become underscores, so ".ab" gives
                    ' "Imp_SCotizacionProvCF_ab.rpt".
                    rutarpt = VELTEVIK_RutaInformes & "\" & "Imp_SCotizacionProvCF" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                Else
                    rutarpt = VELTEVIK_RutaInformes & "\" & "Imp_SCotizacionProv" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                End If
                ' If the suffixed file is missing, the suffix is removed: "..._ab.rpt" falls back
                ' to "Imp_SCotizacionProv.rpt". With ".CL" there is no suffix, so nothing is
                ' removed.
                If Not IO.File.Exists(rutarpt) Then
                    rutarpt = Replace(rutarpt, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If
                rdoc.Load(rutarpt)
                rdoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
                ' Each table gets the configured server, database and credentials. Its Location is
                ' rewritten to "<database>.dbo.<table>", so the report reads from the configured
                ' database and not from the one it was designed against.
                For Each tabla In rdoc.Database.Tables
                    crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                    crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                    crConnectionInfo.UserID = VELTEVIK_Conn_usuario
                    crConnectionInfo.Password = VELTEVIK_Conn_clave
                    crtableLogoninfo = tabla.LogOnInfo
                    crtableLogoninfo.ConnectionInfo = crConnectionInfo
                    tabla.ApplyLogOnInfo(crtableLogoninfo)
                    ' The password is set again on the table after ApplyLogOnInfo, as well as
                    ' through the shared ConnectionInfo.
                    tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
                Next

                rdoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                rdoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                rdoc.SetParameterValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
                ' The report is filtered by the whole request (@IdSCotCabeza) and by the selected
                ' provider line (@IdSCotCabezaProv).
                rdoc.SetParameterValue("@IdSCotCabezaProv", DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value)

                ofrm.CrystalReportViewer1.ReportSource = rdoc
                ' The invitation check below runs only after the viewer is closed.
                ofrm.ShowDialog()

                Invitacion = True

                ' Every provider row is checked, not only the selected one. Each row without an
                ' email shows its own message, and any one of them cancels the invitation.
                For f As Integer = 0 To DGVProveedores.Rows.Count - 1
                    If DGVProveedores.Rows(f).Cells("Email").Value = "" Then MsgBox("Proveedor no posee correo registrado : " & DGVProveedores.Rows(f).Cells("NombrePer").Value) : Invitacion = False
                Next

                If Invitacion = False Then Exit Sub

                ' INVITAPORTAL runs only while FlagInvitacion is False, and its result is stored
                ' in the flag. Once it returns True, later prints skip the invitation.
                If FlagInvitacion = False Then FlagInvitacion = INVITAPORTAL("All") ' Circular proveedores vía email con la solicitud

            Else
                MsgBox("Debe seleccionar un Proveedor.")
            End If
        Else
            MsgBox("Debe seleccionar un Proveedor.")
        End If
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        ' The dialog reads its keys from the VELTEVIK_ globals, so they must be set before ShowDialog.
        Dim vFormEEstados As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "S.Cotizacion"
        ' Val turns non-numeric text into 0, so an empty id passes 0 to the dialog.
        VELTEVIK_LlaveActual2 = Val(TxtIdSCotCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroCotObra.Text)
        vFormEEstados.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        'Aprobacion
        Dim vFormEEstadosAprob As New FormEEstadosAprob
        ' The invitation flag is handed to the approval dialog and read back after it closes, so
        ' the dialog can change it.
        vFormEEstadosAprob.FlagInvitacion = FlagInvitacion
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "S.Cotizacion"
        VELTEVIK_LlaveActual2 = Val(TxtIdSCotCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroCotObra.Text)
        ' Because of Option Compare Text, any casing of "Terminado" gives "No"; every other state
        ' gives "Si".
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoSC.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' VELTEVIK_varstr1 is cleared first so that an empty value afterwards means nothing was chosen.
        ' In that case the approval state is reread from the database instead.
        VELTEVIK_varstr1 = ""
        vFormEEstadosAprob.ShowDialog()

        If VELTEVIK_varstr1 <> "" Then
            ' Saving and logging happen only when the dialog returns a state different from the
            ' one shown, so choosing the same state writes nothing.
            If VELTEVIK_varstr1 <> TxtEstadoAprobado.Text Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                ' The note is written only when Grabar reports success through W_Grabado.
                If W_Grabado Then Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
            End If
        Else
            TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, "S.Cotizacion", TxtIdSCotCabeza.Text)
        End If
        FlagInvitacion = vFormEEstadosAprob.FlagInvitacion

    End Sub

    ''' <summary>
    ''' Opens the per-provider price editor for the selected provider line and logs a note if prices
    ''' changed.
    ''' </summary>
    Private Sub ButtonProvPrecios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProvPrecios.Click
        ' Llamamos a la pantalla de Precios por Proveedor
        Dim vFormECompraSCProvPrecios As New FormECompraSCProvPrecios
        If Not IsNothing(DGVProveedores.CurrentCell) Then
            If DGVProveedores.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                ' The editor gets the provider-line id, the request id, and the currency and rate
                ' as text.
                VELTEVIK_LlaveActual = DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value
                KeyBuscar1 = DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdSCotCabeza.Text
                VELTEVIK_LlaveActual3 = TxtMoneda.Text
                VELTEVIK_LlaveActual4 = TxtCambio.Text
                vFormECompraSCProvPrecios.ShowDialog()
                ' WModif_Detalle1 is set by the editor on changes. It is reset after logging so
                ' the next edit is judged on its own.
                If WModif_Detalle1 = True Then
                    Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Precios.", "Modifica Precios por Prov. Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle1 = False
                End If
                ' Llena_Detalle runs whether or not prices changed.
                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Shows the comparison report, then extended versions when enough providers have quoted.
    ''' </summary>
    Private Sub ButtonCuadroComparativo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuadroComparativo.Click
        Dim rdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim ofrm As New FormInformes()

        ' The base report name comes from Lee_Opciones, and then gets the same regional suffix and
        ' fallback as the quotation print.
        Dim rutarpt As String = Lee_Opciones("ImpCuadroComparativo")
        rutarpt = VELTEVIK_RutaInformes & "\" & rutarpt & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If Not IO.File.Exists(rutarpt) Then rutarpt = Replace(rutarpt, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        rdoc.Load(rutarpt)
        rdoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo

        For Each tabla In rdoc.Database.Tables
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave
            crtableLogoninfo = tabla.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            tabla.ApplyLogOnInfo(crtableLogoninfo)
            tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
        Next

        rdoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rdoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        rdoc.SetParameterValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
        ' Currency and exchange rate are passed as the displayed text, so the report receives
        ' TxtCambio in its current format, such as "950.50000".
        rdoc.SetParameterValue("@Moneda", TxtMoneda.Text)
        rdoc.SetParameterValue("@cambio", TxtCambio.Text)

        ofrm.CrystalReportViewer1.ReportSource = rdoc
        ofrm.ShowDialog()

        ' Imprime cuadro comparativo extendido
        If Cant_Cotizados() >= 5 Then
            Dim rdoc1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim ofrm1 As New FormInformes()

            Dim rutarpt1 As String = VELTEVIK_RutaInformes & "\" & "Imp_CuadroComparativoExt" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
            If Not IO.File.Exists(rutarpt1) Then rutarpt1 = Replace(rutarpt1, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")

            rdoc1.Load(rutarpt1)
            rdoc1.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim tabla1 As CrystalDecisions.CrystalReports.Engine.Table
            Dim crConnectionInfo1 As New CrystalDecisions.Shared.ConnectionInfo
            Dim crtableLogoninfo1 As CrystalDecisions.Shared.TableLogOnInfo

            For Each tabla1 In rdoc1.Database.Tables
                crConnectionInfo1.ServerName = VELTEVIK_Conn_ftp
                crConnectionInfo1.DatabaseName = VELTEVIK_Conn_bdatos
                crConnectionInfo1.UserID = VELTEVIK_Conn_usuario
                crConnectionInfo1.Password = VELTEVIK_Conn_clave
                crtableLogoninfo1 = tabla1.LogOnInfo
                crtableLogoninfo1.ConnectionInfo = crConnectionInfo1
                tabla1.ApplyLogOnInfo(crtableLogoninfo1)
                tabla1.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                tabla1.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla1.Name
            Next

            rdoc1.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rdoc1.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rdoc1.SetParameterValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
            rdoc1.SetParameterValue("@Moneda", TxtMoneda.Text)
            rdoc1.SetParameterValue("@cambio", TxtCambio.Text)

            ofrm1.CrystalReportViewer1.ReportSource = rdoc1
            ofrm1.ShowDialog()

            ' Cant_Cotizados is queried a second time here.
            If Cant_Cotizados() >= 9 Then
                Dim rdoc2 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Dim ofrm2 As New FormInformes()

                Dim rutarpt2 As String = VELTEVIK_RutaInformes & "\" & "Imp_CuadroComparativoExt2" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                If Not IO.File.Exists(rutarpt2) Then rutarpt2 = Replace(rutarpt2, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")

                rdoc2.Load(rutarpt2)
                rdoc2.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                Dim tabla2 As CrystalDecisions.CrystalReports.Engine.Table
                Dim crConnectionInfo2 As New CrystalDecisions.Shared.ConnectionInfo
                Dim crtableLogoninfo2 As CrystalDecisions.Shared.TableLogOnInfo

                For Each tabla2 In rdoc2.Database.Tables
                    crConnectionInfo2.ServerName = VELTEVIK_Conn_ftp
                    crConnectionInfo2.DatabaseName = VELTEVIK_Conn_bdatos
                    crConnectionInfo2.UserID = VELTEVIK_Conn_usuario
                    crConnectionInfo2.Password = VELTEVIK_Conn_clave
                    crtableLogoninfo2 = tabla2.LogOnInfo
                    crtableLogoninfo2.ConnectionInfo = crConnectionInfo2
                    tabla2.ApplyLogOnInfo(crtableLogoninfo2)
                    tabla2.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    tabla2.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla2.Name
                Next

                rdoc2.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                rdoc2.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                rdoc2.SetParameterValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
                rdoc2.SetParameterValue("@Moneda", TxtMoneda.Text)
                rdoc2.SetParameterValue("@cambio", TxtCambio.Text)

                ofrm2.CrystalReportViewer1.ReportSource = rdoc2
                ofrm2.ShowDialog()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Looks up the work's budget id, lets the user add budget resources to this request, and
    ''' clears an approval at state 1.
    ''' </summary>
    Private Sub ButtonLlenarPptoMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarPptoMult.Click
        ' Llena detalle con todos los recursos de la Obra
        Dim vFormBRecursosPresupuestoSCMult As New FormBRecursosPresupuestoSCMult
        Dim rdrAux As SqlDataReader
        Dim vIdPptoTrabajo As Long

        Abre_Coneccion(False)
        Dim sqlCmd As New SqlCommand

        sqlCmd.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        sqlCmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        sqlCmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        sqlCmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        ' The command may run for up to 1000 seconds before it times out.
        sqlCmd.CommandTimeout = 1000
        sqlCmd.Connection = Conn
        rdrAux = sqlCmd.ExecuteReader()

        If rdrAux.Read() Then
            ' A null IdPptoTrabajo becomes 0 and is still passed to the dialog.
            vIdPptoTrabajo = IIf(System.DBNull.Value.Equals(rdrAux.Item("IdPptoTrabajo")), 0, rdrAux.Item("IdPptoTrabajo"))
            ' The reader and connection are closed in both branches before either continuing or
            ' leaving with the message.
            rdrAux.Close()
            Cierra_Coneccion()
        Else
            rdrAux.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        VELTEVIK_LlaveActual = vIdPptoTrabajo
        VELTEVIK_LlaveActual2 = TxtIdSCotCabeza.Text
        VELTEVIK_AccionActual = "Seleccionar"
        vFormBRecursosPresupuestoSCMult.ShowDialog()

        ' After the dialog, an approval state of aEstadoAprobado(1) is reset to
        ' aEstadoAprobado(0): the approve button is disabled, approvers are deleted and the form
        ' is saved. This runs whether or not the dialog added anything.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            Borra_Aprobadores("S.Cotizacion", Val(TxtIdSCotCabeza.Text))
            Grabar()
        End If

        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Same flow as the budget filler, but the dialog lists replenishment-request resources and
    ''' receives only the request id.
    ''' </summary>
    Private Sub ButtonLlenarSRMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarSRMult.Click
        ' Llena detalle con todos los recursos de las Solicitudes de Reposición
        Dim vFormBCompraSRRecursosMult As New FormBCompraSRRecursosMult
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdSCotCabeza.Text
        vFormBCompraSRRecursosMult.ShowDialog()

        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            Borra_Aprobadores("S.Cotizacion", Val(TxtIdSCotCabeza.Text))
            Grabar()
        End If

        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Fills the requester's name, phone and email from the current user's record, then runs
    ''' Llena_Detalle.
    ''' </summary>
    Private Sub Llena_Solicita()

        Abre_Coneccion(False)
        Dim sqlCmd As New SqlCommand
        Dim rdrAux As SqlDataReader

        sqlCmd.CommandText = "exec TORVEREX_admin_usuarios_Editar @Cliente, @Usuario"
        sqlCmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        sqlCmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        sqlCmd.Connection = Conn
        rdrAux = sqlCmd.ExecuteReader()

        ' If no user row is found, the three fields keep their previous text; null columns become
        ' empty strings.
        If rdrAux.Read() Then
            cboSolicita.Text = IIf(System.DBNull.Value.Equals(rdrAux.Item("Nombre")), "", rdrAux.Item("Nombre"))
            TxtFono.Text = IIf(System.DBNull.Value.Equals(rdrAux.Item("Fono")), "", rdrAux.Item("Fono"))
            TxtEMail.Text = IIf(System.DBNull.Value.Equals(rdrAux.Item("EMail")), "", rdrAux.Item("EMail"))
        End If
        rdrAux.Close()
        Cierra_Coneccion()

        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Returns how many providers the stored procedure counts for this request, or 0 when it
    ''' returns no row or a null count.
    ''' </summary>
    Private Function Cant_Cotizados() As Integer
        Dim Cant As Integer
        Abre_Coneccion(False)
        Dim sqlCmd As New SqlCommand
        Dim rdrAux As SqlDataReader

        sqlCmd.CommandText = "exec TORVEREX_compsccabezaprov_Contar @Cliente, @Empresa, @IdSCotCabeza"
        sqlCmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        sqlCmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        sqlCmd.Parameters.AddWithValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
        sqlCmd.Connection = Conn
        rdrAux = sqlCmd.ExecuteReader()

        If rdrAux.Read() Then
            Cant = IIf(System.DBNull.Value.Equals(rdrAux.Item("Cantidad")), 0, rdrAux.Item("Cantidad"))
        Else
            Cant = 0
        End If
        rdrAux.Close()
        Cierra_Coneccion()

        ' Llena_Detalle runs on every count, so callers also trigger it.
        Llena_Detalle()

        Return Cant

    End Function

    ''' <summary>
    ''' Moves the document state between aEstadoDoc(1) and aEstadoDoc(2): state 0 is refused, 1
    ''' becomes 2 after a yes/no confirmation, and any other state becomes 1.
    ''' </summary>
    Private Sub ButtonCambiaEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambiaEstado.Click
        ' Termina una cotizacion de compra.
        If TxtEstadoSC.Text = aEstadoDoc(0) Then
            MsgBox("Solicitud en digitacion. Debe estar Pendiente o Terminada para cambiar de estado.")
            Exit Sub
        End If
        If TxtEstadoSC.Text = aEstadoDoc(1) Then
            If MsgBox("ATENCION. Esta opción dará por terminada la solicitud inhabilitandola para cualquier otro proceso. ¿ Desea continuar ?", vbYesNo) = vbNo Then
                Exit Sub
            Else
                TxtEstadoSC.Text = aEstadoDoc(2)
            End If
        Else
            TxtEstadoSC.Text = aEstadoDoc(1)
        End If
        ' Grabar runs after either transition, and the note is logged only if W_Grabado is set.
        Grabar()
        If W_Grabado Then Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Termina", "Termina Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
    End Sub

    ''' <summary>
    ''' Lets the user pick a currency from a glosas list, then recomputes the rate.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim vFormBGlosas As New FormBGlosas
        ' The result is cleared first, so cancelling the dialog leaves TxtMoneda empty.
        ' Calculacambio then does nothing.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        vFormBGlosas.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1
        Calculacambio()
    End Sub

    ''' <summary>
    ''' Looks up the rate for TxtMoneda on the emission date and writes it into TxtCambio. It does
    ''' nothing when no currency is set.
    ''' </summary>
    Private Sub Calculacambio()

        If TxtMoneda.Text <> "" Then
            Abre_Coneccion(False)
            Dim sqlCmd As New SqlCommand
            Dim rdrAux As SqlDataReader

            sqlCmd.CommandText = "TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha"
            sqlCmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            sqlCmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            sqlCmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            ' The date is sent as a string converted with the current culture.
            sqlCmd.Parameters.AddWithValue("@Fecha", CStr(DTPFEmision.Value))
            sqlCmd.Connection = Conn
            rdrAux = sqlCmd.ExecuteReader()
            If rdrAux.Read() Then
                Dim valorParDoc As Object
                valorParDoc = IIf(System.DBNull.Value.Equals(rdrAux.Item("ParDoc")), "", rdrAux.Item("ParDoc"))
                ' parDoc and CambioAMonedaEmp are kept outside this method and are only
                ' overwritten when a row is returned.
                parDoc = IIf(System.DBNull.Value.Equals(rdrAux.Item("parDoc")), "", rdrAux.Item("parDoc"))
                CambioAMonedaEmp = IIf(System.DBNull.Value.Equals(rdrAux.Item("CombioAMonedaEmp")), "", rdrAux.Item("CombioAMonedaEmp"))
            Else
                ' When no row comes back, TxtCambio is set to 1 here, but the check below still
                ' runs on the earlier parDoc and CambioAMonedaEmp and can replace that value.
                TxtCambio.Text = 1
            End If
            rdrAux.Close()
            Cierra_Coneccion()

            ' A negative CambioAMonedaEmp or an empty parDoc fixes the rate at 1. Otherwise parDoc is
            ' shown with five decimals and culture separators, so 950.5 becomes "950.50000" under en-US.
            If Val(CambioAMonedaEmp) < 0 OrElse Convert.ToString(parDoc) = "" Then
                TxtCambio.Text = "1,00000"
            Else
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N5")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the help window without blocking, passing the form name through VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim vFormSSAyuda As New FormAAyuda
        VELTEVIK_LlaveActual = "FormECompraSC"
        vFormSSAyuda.Show()
    End Sub

End Class
