' Handles the buttons of an administration form and loads its detail data: it prints a Crystal
' report, opens the state, approval, seller-lookup and desistimiento dialogs, sends a document to
' approvers, and fills the detail grid. Data passes to and from each child dialog through shared
' VELTEVIK_ variables, which are set before ShowDialog and read back after it returns. The
' approval state shown in TxtEstadoAprobado is compared with aEstadoAprobado(2), which the code
' treats as the approved state. Buscar fills TxtIdDocumento, and LlenaGrillaDetalle then reads it
' as its query parameter.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient

Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

Partial Public Class FormVIAdminE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the report file by approval state: the CF report when TxtEstadoAprobado equals
    ''' aEstadoAprobado(2), and the SF report otherwise. It then loads the report, points every
    ''' table at the configured database, sets the parameters and shows the report in a modal
    ''' FormInformes dialog.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Rpt2 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim CrView2 As New FormInformes
        Dim NomRpt As String = ""


        Me.Cursor = Cursors.WaitCursor

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            NomRpt = "\imp_AdmClientesFinanciamientoCF.rpt"
        Else
            NomRpt = "\imp_AdmClientesFinanciamientoSF.rpt"
        End If

        Try

            ' The report name already starts with a backslash, so VELTEVIK_RutaInformes must not end
            ' with one.
            Rpt2.Load(VELTEVIK_RutaInformes & NomRpt)
            Rpt2.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Rpt2.Refresh()

            'Cambiar Enlace a la Base de Datos 
            Dim tbl2 As CrystalDecisions.CrystalReports.Engine.Table
            Dim logoninfo2 As TableLogOnInfo
            Dim connectionInfo2 As New CrystalDecisions.Shared.ConnectionInfo
            ' One ConnectionInfo is reused for every table. Location is set to database.dbo.table,
            ' so a table named "Clientes" in database "Ventas" becomes "Ventas.dbo.Clientes".
            For Each tbl2 In Rpt2.Database.Tables
                connectionInfo2.ServerName = VELTEVIK_Conn_ftp
                connectionInfo2.DatabaseName = VELTEVIK_Conn_bdatos
                connectionInfo2.UserID = VELTEVIK_Conn_usuario
                connectionInfo2.Password = VELTEVIK_Conn_clave

                logoninfo2 = tbl2.LogOnInfo
                logoninfo2.ConnectionInfo = connectionInfo2
                tbl2.ApplyLogOnInfo(logoninfo2)
                tbl2.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                tbl2.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl2.Name
            Next

            ' Parameter names must match those defined in the report. @IdAdmin and @CodProy are
            ' passed as raw text, and @IdTesoreria is always 0.
            Rpt2.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rpt2.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rpt2.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
            Rpt2.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rpt2.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rpt2.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
            Rpt2.SetParameterValue("@CodProy", TxtCodProy.Text)
            Rpt2.SetParameterValue("@IdTesoreria", 0)

            ' The cursor is reset before the modal viewer opens, so it does not stay busy while
            ' the report is displayed.
            Me.Cursor = Cursors.Default

            CrView2.CrystalReportViewer1.ReportSource = Rpt2
            CrView2.ShowDialog()

        Catch ex As System.Exception

            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message.Trim, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' The Finally block runs after a normal close and also after an error, so the viewer
            ' and the report are released in both cases.
            CrView2.Dispose()
            Rpt2.Close()
            Rpt2.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Opens the state dialog in edit mode, passing the document type and the admin id. The same id
    ''' is sent as both the transaction key and the movement key.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim NewForm As New FormEEstados

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde                      ' IdTipoDoc
        VELTEVIK_LlaveActual2 = Val(TxtIdAdmin.Text)             ' IdTransaccion
        VELTEVIK_LlaveActual3 = Val(TxtIdAdmin.Text)             ' IdTransaccionMovto

        NewForm.ShowDialog()

    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim NewForm As New FormEEstadosAprob

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = XIdTipodesde                      ' IdTipoDoc
        VELTEVIK_LlaveActual2 = Val(TxtIdAdmin.Text)             ' IdTransaccion
        VELTEVIK_LlaveActual3 = Val(TxtIdAdmin.Text)             ' IdTransaccionMovto
        ' Tells the dialog whether approval is allowed: "No" when TxtEstado is "Terminado", "Si"
        ' for any other state.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si") ' Puede Aprobar
        VELTEVIK_LlaveActual5 = ""

        ' Cleared before the dialog opens, so an empty value afterwards means no new approval
        ' state came back.
        VELTEVIK_varstr1 = ""

        NewForm.ShowDialog()

        ' The form is saved only when the returned state is non-empty and differs from the current
        ' one. The note is written only if grabadoOk is true after Grabar.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                If grabadoOk Then Graba_Notas(XIdTipodesde, Val(VELTEVIK_LlaveActual2), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ".   " & XIdTipodesde & " Nº" & VELTEVIK_LlaveActual2)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs only when the document is not approved. It emails and records the approvers, then sets
    ''' the approval state and the document state, saves, and writes an "Enviar" note.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

        'Enviar a Aprobadores por mail 
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then   ' Si no esta aprobado envia mail aprobadores 

            Lee_Aprobadores_Mail(TxtCodProy.Text, XIdTipodesde, XIdTipodesde, TxtNroAdmin.Text, 0)
            Graba_Aprobadores(TxtCodProy.Text, XIdTipodesde, Val(TxtIdAdmin.Text), 0)

            TxtEstadoAprobado.Text = aEstadoAprobado(1)

            ' Llena_EstadoAprobado is consulted for this project and document type. If it returns
            ' aEstadoAprobado(2), the field shows approved; otherwise it shows aEstadoAprobado(1).
            If Llena_EstadoAprobado(TxtCodProy.Text, XIdTipodesde) = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If

            ButtonAprobado.Enabled = True

            Activa_Campos(3)
            ButtonEliminar.Enabled = False

        Else

            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            ' Leaving here skips every state change, the save and the note.
            Exit Sub

        End If


        'Buscar si esta Creada cambiar el estado 
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(XIdTipodesde, Val(TxtIdAdmin.Text), "Estado", TxtEstado.Text)
        End If

        ' Grabar runs after the approval and document states have changed, so the save includes
        ' them. Unlike ButtonAprobado, the note that follows does not depend on grabadoOk.
        Grabar()

        Graba_Notas(XIdTipodesde, Val(TxtIdAdmin.Text), "Enviar", "Envia Mail Aprobadores " & "Reserva Nº" & TxtIdAdmin.Text)
        MsgBox("Proceso terminado.")

    End Sub

    Private Sub ButtonAyudaVendedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaVendedor.Click
        Dim NewForm As New FormBPersonas

        ' The outputs are reset before the lookup, so if the dialog does not set them, the seller
        ' fields receive 0 and an empty string.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr2 = ""

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Vendedor"
        VELTEVIK_LlaveActual3 = ""

        NewForm.ShowDialog()

        txtIdVendedor.Text = VELTEVIK_varnum1
        txtVendedor.Text = VELTEVIK_varstr2

    End Sub

    ''' <summary>
    ''' Opens a new desistimiento for the current person, passing their name, id and rut. It then
    ''' reloads the states with Llena_Estados and disables the delete button and the products panel.
    ''' </summary>
    Private Sub ButtonDesistimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDesistimiento.Click
        Dim NewForm As New FormVIDesistimientoE

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Desistimiento"
        VELTEVIK_LlaveActual3 = TxtNombre.Text
        VELTEVIK_LlaveActual4 = Val(TxtIdPer.Text)
        VELTEVIK_LlaveActual5 = TxtRut.Text
        ' Here VELTEVIK_LlaveActual carries the numeric IdAdmin, not the document type it carries in
        ' the other handlers.
        VELTEVIK_LlaveActual = Val(TxtIdAdmin.Text)
        NewForm.ShowDialog()
        Llena_Estados()

        ButtonAprobado.Enabled = True                   ' Boton Aprobado 
        Activa_Campos(3)
        ButtonEliminar.Enabled = False                  ' Boton Eliminar 
        PanelProductos.Enabled = False                  ' Panel de Productos 


    End Sub


    ' Cargar Grilla Documento
    Private Sub LlenaGrillaDetalle()
        Abre_Coneccion(False)

        ' The stored procedure is called with @IdDocumento and @IdAdmin as strings built from Val.
        ' For example, "12abc" becomes "12" and empty text becomes "0".
        Dim SQLExec As String = "exec TORVEREX_VIFacturacionDet_Buscar @IdDocumento, @IdAdmin, '', 'FacturaDet'"

        Dim Da As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter(SQLExec, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@IdDocumento", CStr(Val(TxtIdDocumento.Text)))
        Da.SelectCommand.Parameters.AddWithValue("@IdAdmin", CStr(Val(TxtIdAdmin.Text)))
        Dim Bs1 As System.Windows.Forms.BindingSource = New System.Windows.Forms.BindingSource  ' Coneccion que llena la grilla 
        Dim Dt As New DataTable                                             ' Tabla que llena DataGrid

        ' Llena Tabla 
        Da.Fill(Dt)

        ' Each Remove throws an ArgumentException if the procedure result no longer has that
        ' column, so this list must stay in step with the procedure's output.
        Dt.Columns.Remove("IdPer")
        Dt.Columns.Remove("Rut")
        Dt.Columns.Remove("IdProyDet")
        Dt.Columns.Remove("NroAdmin")
        Dt.Columns.Remove("RazonSocial")
        Dt.Columns.Remove("Giro")
        Dt.Columns.Remove("Direccion")
        Dt.Columns.Remove("Comuna")
        Dt.Columns.Remove("Provincia")
        Dt.Columns.Remove("pdescuento")
        Dt.Columns.Remove("IdProy")
        Dt.Columns.Remove("Rol")
        Dt.Columns.Remove("RolProd")
        Dt.Columns.Remove("DireccionProd")
        Dt.Columns.Remove("IdReserva")
        Dt.Columns.Remove("IdPromesa")
        Dt.Columns.Remove("IdEscritura")
        Dt.Columns.Remove("ValorTotal")
        Dt.Columns.Remove("ValorAfecto")
        Dt.Columns.Remove("ValorIva")

        Bs1.DataSource = Dt
        DGVDatosAd.DataSource = Bs1.DataSource

        ' Posicion 
        DGVDatosAd.Columns("CodProd2").DisplayIndex = 3        ' Codigo de Producto
        DGVDatosAd.Columns("NombreProd2").DisplayIndex = 4
        DGVDatosAd.Columns("Ubicacion2").DisplayIndex = 7

        DGVDatosAd.Columns("ValorExento").DisplayIndex = 8
        DGVDatosAd.Columns("Val1").DisplayIndex = 11
        DGVDatosAd.Columns("Val2").DisplayIndex = 12
        DGVDatosAd.Columns("Totales").DisplayIndex = 13
        DGVDatosAd.Columns("Glosa").DisplayIndex = 14

        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Looks up the project by client, company and project code and copies the first row's
    ''' IdDocumento into TxtIdDocumento, using "" when the value is DBNull. If no row is found, the
    ''' text box keeps its previous value.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)

        Dim Cmd As SqlCommand
        Dim Rs As SqlDataReader
        Dim Dt As New DataSet

        Cmd = New SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_VIproyecto_Buscar @Cliente, @Empresa, @CodProy")
        ' If(x, "") substitutes an empty string when the variable is Nothing, so these parameters
        ' always carry a value.
        Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Cmd.Parameters.AddWithValue("@CodProy", TxtCodProy.Text)

        Cmd.Connection = Conn
        Rs = Cmd.ExecuteReader
        If Rs.Read Then
            TxtIdDocumento.Text = IIf(DBNull.Value.Equals(Rs.Item("IdDocumento")), "", Rs.Item("IdDocumento"))

        End If

        ' The reader is closed before Cierra_Coneccion so the connection is not left with an open
        ' reader.
        Rs.Close()


        Cierra_Coneccion()


    End Sub

End Class
