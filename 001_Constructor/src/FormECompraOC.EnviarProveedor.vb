' Handles the purchase-order form's buttons and fills its machine-terms panel. The main path
' e-mails the approved order to the supplier as a PDF: it checks the order, picks the sending
' company, loads the user's contact details, and builds the PDF with either a Crystal report or
' the Reporting class. It then mails the PDF, writes a note, sends a copy, invites the supplier to
' the portal and records the order there. Other handlers open related forms by setting the shared
' VELTEVIK_AccionActual and VELTEVIK_LlaveActual values before ShowDialog, or run database queries
' through the shared Conn, which sits between Abre_Coneccion and Cierra_Coneccion. Option Compare
' Text makes every string "=" and "<>" here case-insensitive.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormECompraOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the history of the selected resource. The key goes through the shared VELTEVIK_AccionActual
    ''' and VELTEVIK_LlaveActual values, so they are set before ShowDialog.
    ''' </summary>
    Private Sub btnverhisoco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnverhisoco.Click
        Dim f As New FormBCompraOCVerHist
        ' Both a missing current cell and a current cell that is not selected give the same
        ' message, so the history form only opens for a visible selection.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                f.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Sends the order to the supplier. The confirmation prompt comes first, then the checks for
    ''' attention contact, supplier e-mail and approval. Any failed check leaves before the wait
    ''' cursor is set, so nothing is generated or sent.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        Dim ReportDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As New FormInformes
        Dim Archivo As String
        Dim EmpresaEnvio As String = ""
        Archivo = Lee_Opciones("ImpOCompra")

        If MsgBox("¿ Esta Seguro de Enviar la Orden de Compra al Proveedor ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Val returns 0 for empty or non-numeric text, so a blank attention id fails here just
        ' like an explicit 0.
        If Val(TxtIdAtencion.Text) = 0 Then
            MsgBox("Debe Seleccionar Atencion")
            Exit Sub
        End If

        ' XMAILPROVEE is the supplier's recipient address; with no address there is nobody to
        ' mail, so the send stops.
        If XMAILPROVEE = "" Then
            MsgBox("El Contacto de Atencion no tiene correo asociado")
            Exit Sub
        End If

        ' Only the state held in aEstadoAprobado(2) lets the send go on; every other state text
        ' ends the handler here.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            MsgBox("Documento debe Estar Aprobado")
            Exit Sub
        End If

        ' Only these two client values ask the user to choose the sending company. Yes keeps the
        ' client's own name and No picks the alternate one. For any other client EmpresaEnvio
        ' stays empty, and at the branch below that means the default report. Because of Option
        ' Compare Text, a lower-case client value also matches.
        If VELTEVIK_Cliente = "CYRILIX" Then
            If MsgBox("¿ Envia con EMPRESA CYRILIX ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                EmpresaEnvio = "CYRILIX"
            Else
                EmpresaEnvio = "BRIDALIX"
            End If
        ElseIf VELTEVIK_Cliente = "BRALERIX" Then
            If MsgBox("¿ Envia con EMPRESA BRALERIX ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                EmpresaEnvio = "BRALERIX"
            Else
                EmpresaEnvio = "PELROLIX"
            End If
        End If

        Dim NombreContacto As String = ""
        Dim CorreoContacto As String = ""
        Dim FonoContacto As String = ""


        ' Contact details are read only when a work site is set. Single quotes are doubled so the
        ' values cannot close the SQL string literal early. If several rows come back the last one
        ' wins; if none come back, the three values stay empty and the copy mail further down is
        ' skipped.
        If VELTEVIK_Obra <> "" Then

            Dim DTEMPSocio As New DataTable
            DTEMPSocio = TRAERDATOS_GENERICO("exec TORVEREX_admin_usuarios_Editar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Usuario, "'", "''") & "'")

            For Each FilaSoc As DataRow In DTEMPSocio.Rows
                NombreContacto = FilaSoc.Item("Nombre").ToString
                CorreoContacto = FilaSoc.Item("Email").ToString
                FonoContacto = FilaSoc.Item("Fono").ToString
            Next
        End If

        Dim Reporte As String = ""
        Dim Pdf2Enviar As String = ""

        Try
            Cursor = Cursors.WaitCursor

            Archivo = Lee_Opciones("ImpOCompra")

            Reporte = VELTEVIK_RutaInformes & "\" & Archivo & "CF.rpt"
            If EmpresaEnvio = "BRIDALIX" Then
                Reporte = VELTEVIK_RutaInformes & "\Imp_OCompraCFBridalix.rpt"
            ElseIf EmpresaEnvio = "PELROLIX" Then
                Reporte = VELTEVIK_RutaInformes & "\Imp_OCompraCFPelrolix.rpt"
            End If


            ' Uses a Crystal report file unless the option names the default "Imp_OCompra" and no
            ' company was chosen. For example, Archivo "Imp_OCompra" with EmpresaEnvio "" goes to
            ' the Reporting branch. The same Archivo with the client's own company chosen loads
            ' Imp_OCompraCF.rpt here.
            If Archivo <> "Imp_OCompra" Or EmpresaEnvio <> "" Then


                If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                    ReportDoc.Load(VELTEVIK_RutaInformes & "\" & Archivo & "CF.rpt")
                Else
                    ReportDoc.Load(VELTEVIK_RutaInformes & "\" & Archivo & "SF.rpt")
                End If

                ' For an alternate company a second Load replaces the report just loaded, so the
                ' company-specific layout is the one exported.
                If EmpresaEnvio = "BRIDALIX" Then
                    If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                        ReportDoc.Load(VELTEVIK_RutaInformes & "\Imp_OCompraCFBridalix.rpt")
                    Else
                        ReportDoc.Load(VELTEVIK_RutaInformes & "\Imp_OCompraSFBridalix.rpt")
                    End If
                ElseIf EmpresaEnvio = "PELROLIX" Then
                    If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                        ReportDoc.Load(VELTEVIK_RutaInformes & "\Imp_OCompraCFPelrolix.rpt")
                    Else
                        ReportDoc.Load(VELTEVIK_RutaInformes & "\Imp_OCompraSFPelrolix.rpt")
                    End If
                End If

                ' Logon is set on the main report and on each subreport. The table loop below then
                ' points every table at the configured server and database, with a location of the
                ' form database.dbo.table, so the report reads the current database and not the
                ' one it was designed against.
                ReportDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                For I = 0 To ReportDoc.Subreports.Count - 1
                    ReportDoc.Subreports(I).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                Next

                Dim ConnectionInfo = New ConnectionInfo()
                ' A single ConnectionInfo is reused for every table; each pass sets the same four
                ' values before applying them.
                For Each CrTable As Table In ReportDoc.Database.Tables
                    ConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                    ConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                    ConnectionInfo.UserID = VELTEVIK_Conn_usuario
                    ConnectionInfo.Password = VELTEVIK_Conn_clave
                    Dim crtableLogoninfo As TableLogOnInfo = CrTable.LogOnInfo
                    crtableLogoninfo.ConnectionInfo = ConnectionInfo
                    CrTable.ApplyLogOnInfo(crtableLogoninfo)
                    CrTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    CrTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & CrTable.Name
                Next

                ' Subreport tables are not listed in the main report's Database.Tables, so they
                ' get the same connection settings in their own loop.
                For I = 0 To ReportDoc.Subreports.Count - 1
                    For Each CrTable As Table In ReportDoc.Subreports(I).Database.Tables
                        ConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                        ConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                        ConnectionInfo.UserID = VELTEVIK_Conn_usuario
                        ConnectionInfo.Password = VELTEVIK_Conn_clave
                        Dim crtableLogoninfo As TableLogOnInfo = CrTable.LogOnInfo
                        crtableLogoninfo.ConnectionInfo = ConnectionInfo
                        CrTable.ApplyLogOnInfo(crtableLogoninfo)
                        CrTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                        CrTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & CrTable.Name
                    Next
                Next

                ReportDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                ReportDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                ReportDoc.SetParameterValue("@IdOCabeza", TxtIdOCabeza.Text)

                ' EXPORTARCRYSTAL returns the PDF path it produced, and an empty result stops the
                ' send just below. For example, order id 125 with order number 40 gives
                ' OC125_40.pdf in the temporary folder.
                Pdf2Enviar = EXPORTARCRYSTAL(ReportDoc, VELTEVIK_RutaTemporales & "\OC" & TxtIdOCabeza.Text.Trim & "_" & TxtNroOCObra.Text.Trim & ".pdf")
            Else
                ' Reporting branch: BuscaReporte picks the layout for the company and the approval
                ' state. Each parameter is a three-item list of name, value and flag, collected
                ' into LParam for CargaParametros. Unlike the Crystal branch, these parameter
                ' names carry no "@" and the file name is built without Trim.
                Dim R As New Reporting(VELTEVIK_Cliente)
                If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                    R.BuscaReporte(VELTEVIK_Empresa, "Imp_OCompraCF")
                Else
                    R.BuscaReporte(VELTEVIK_Empresa, "Imp_OCompraSF")
                End If
                Dim LParam As New ArrayList
                Dim Param As List(Of String)

                Param = New List(Of String)
                Param.Add("Empresa")
                Param.Add(VELTEVIK_Empresa)
                Param.Add(False)
                LParam.Add(Param)

                Param = New List(Of String)
                Param.Add("IdOCabeza")
                Param.Add(TxtIdOCabeza.Text)
                Param.Add(False)
                LParam.Add(Param)

                R.CargaParametros(LParam)
                Dim Archi As String = VELTEVIK_RutaTemporales & "\OC" & TxtIdOCabeza.Text & "_" & TxtNroOCObra.Text & ".pdf"
                R.ExportarPdf(Archi)
                Pdf2Enviar = Archi
            End If

            ' Exit Sub inside Try still runs the Finally block, so the cursor is restored.
            If Pdf2Enviar = "" Then
                Exit Sub
            End If

            ' The sender account, SMTP server and password for outgoing mail are read from the
            ' options store, the same way the report name is.
            Dim SACorreoSaliente, SASMTPSaliente, SAClaveSaliente, Msg As String

            SACorreoSaliente = Lee_Opciones("CorreoSaliente")
            SASMTPSaliente = Lee_Opciones("SMTPSaliente")
            SAClaveSaliente = Lee_Opciones("ClaveSaliente")

            ' Builds the HTML body from the form fields and the contact loaded above. With no
            ' contact found, the confirmation address, name, e-mail and phone lines come out
            ' blank.
            Msg = "<b>Estimado(s) " & TxtNombre.Text.Trim & "</b><br>"
            Msg = Msg & "<b>Atención :" & TxtAtencion.Text.Trim & "</b><br><br>"
            Msg = Msg & "Tengo el agrado de Adjuntar a Usted Orden de Compra Nro." & TxtNroOCObra.Text.Trim
            Msg = Msg & " de " & VELTEVIK_NombreCR.Trim & " " & TxtObra.Text & " Para su proceso.<br><br>"
            Msg = Msg & " Favor Confirmar Recepción de documento al Correo : <b>" & CorreoContacto & "</b><br><br>"
            Msg = Msg & "Atentamente.<br><br>"
            Msg = Msg & "<b>" & NombreContacto & "</b><br>"
            Msg = Msg & "<b>E-Mail : " & CorreoContacto & "</b><br>"
            Msg = Msg & "<b>Telefono :" & FonoContacto & "</b><br>"


            ' The supplier mail goes first and the note under "O.Compra" is written after it. If
            ' Envia_Correo throws, the Catch shows the message and skips the note, the copy, the
            ' portal invitation and the portal record.
            Envia_Correo(SACorreoSaliente, SASMTPSaliente, SAClaveSaliente, XMAILPROVEE, "ORDEN DE COMPRA " & TxtNroOCObra.Text.Trim, Msg, Pdf2Enviar)
            Graba_Notas("O.Compra", Val(TxtIdOCabeza.Text), "Enviar Proveedor", "Envia Mail a Proveedores - Orden de Compra Nº" & TxtNroOCObra.Text & " Obra:" & TxtObra.Text)


            ' The copy to the user's own contact is sent only when that address is known. Only in
            ' that case is the supplier-sent flag set to "Si" and the form saved with Grabar.
            If CorreoContacto.Trim <> "" Then
                Envia_Correo(SACorreoSaliente, SASMTPSaliente, SAClaveSaliente, CorreoContacto, "COPIA - ORDEN DE COMPRA " & TxtNroOCObra.Text.Trim, Msg, Pdf2Enviar)
                cboProveedor.Text = "Si"
                Grabar()
            End If

            MsgBox("Se envio Orden de Compra a Proveedor")

            ' FlagInvitacion takes the result of INVITACIONPORTAL, so once the call returns True
            ' later sends skip the invitation, and a False result lets the next send try again.
            ' The invited name is NOMBRE alone when Atención is empty; otherwise it is, for
            ' example, "VENTAS" + CR + " de PROVEEDOR SA".
            If Not FlagInvitacion Then
                EL_Ente_Invitado = IIf(TxtAtencion.Text.Trim = "", TxtNombre.Text.Trim.ToUpper, TxtAtencion.Text.Trim.ToUpper & Chr(13) & " de " & TxtNombre.Text.Trim.ToUpper)
                FlagInvitacion = INVITACIONPORTAL(TxtRut.Text, TxtIdPer.Text, 1, "Empresa", "EmpDesdeOC", EL_Ente_Invitado)
            End If


            ' Runs on every successful send, even when the invitation step above was skipped.
            GRABAR_PORTALPROVEEDORES_OC(TxtIdOCabeza.Text)
        Catch EX As Exception
            MsgBox(EX.Message.ToString)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs the stored procedure that recalculates accumulated amounts for the selected order
    ''' detail, sending type "O.Compra" and the row's IdODetalle. A procedure error is shown, but
    ''' the connection is still closed and Llena_Campos still reloads the form so it shows current
    ''' values.
    ''' </summary>
    Private Sub ButtonActCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActCompra.Click

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then

                Abre_Coneccion(False)
                Dim com As SqlClient.SqlCommand
                com = New SqlClient.SqlCommand("TORVEREX_Documentos_ActualizaAcumulados", Conn)

                com.CommandType = CommandType.StoredProcedure

                Dim tip As New SqlClient.SqlParameter("@Tipo", SqlDbType.VarChar, 10)
                tip.Value = "O.Compra"
                com.Parameters.Add(tip)

                Dim tif As New SqlClient.SqlParameter("@id", SqlDbType.BigInt)
                tif.Value = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
                com.Parameters.Add(tif)

                Try
                    Dim i = com.ExecuteReader
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                Llena_Campos()

            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If

    End Sub

    ''' <summary>
    ''' Finds the quotation behind the selected line in two steps: the order detail gives
    ''' IdSCotDetalle, and that gives IdSCotCabeza. With no selection nothing happens and no message
    ''' is shown.
    ''' </summary>
    Private Sub ButtonSCotización_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSCotización.Click
        Dim ComLinea As SqlClient.SqlCommand
        Dim LineaLeida As SqlClient.SqlDataReader
        Dim IdSCotCabeza, IdSCotDetalle As Int64
        Dim Existe As Boolean = False

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then

                Abre_Coneccion(False)

                ComLinea = New SqlClient.SqlCommand()
                ComLinea.CommandText = String.Format("select IdSCotDetalle from CompOCdetalle where IdODetalle=@IdODetalle")
                ComLinea.Parameters.AddWithValue("@IdODetalle", DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value)
                ComLinea.Connection = Conn
                LineaLeida = ComLinea.ExecuteReader

                If LineaLeida.Read Then
                    ' A missing row or a null link gives 0, so the next query looks for quotation
                    ' detail 0.
                    IdSCotDetalle = IIf(DBNull.Value.Equals(LineaLeida.Item("IdSCotDetalle")), 0, LineaLeida.Item("IdSCotDetalle"))
                Else
                    IdSCotDetalle = 0
                End If
                LineaLeida.Close()

                ComLinea = New SqlClient.SqlCommand()
                ' IdSCotDetalle is an Int64 read from the database, so the concatenated text is
                ' always a number.
                ComLinea.CommandText = String.Format("select IdSCotCabeza from CompSCdetalle where IdSCotDetalle=" & IdSCotDetalle)
                ComLinea.Connection = Conn
                LineaLeida = ComLinea.ExecuteReader

                If LineaLeida.Read Then
                    IdSCotCabeza = IIf(DBNull.Value.Equals(LineaLeida.Item("IdSCotCabeza")), 0, LineaLeida.Item("IdSCotCabeza"))
                    ' Existe becomes True only when a quotation detail row was found; the message
                    ' covers every other case.
                    Existe = True
                Else
                    MsgBox("No encontro Cotización.")
                End If
                LineaLeida.Close()

                Cierra_Coneccion()

            End If
        End If

        ' The editor opens only after the connection is closed. Its key and the "Editar" action
        ' are passed through the shared values.
        If Existe Then
            Dim FAOcineSoleAOC As New FormECompraSC
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = IdSCotCabeza
            FAOcineSoleAOC.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The help form opens modeless, with this form's name as its key.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        VELTEVIK_LlaveActual = "FormECompraOC"
        f.Show()
    End Sub

    Private Sub ButtonSRecursos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSRecursos.Click
        Dim f As New FormECompraSR
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' IdSCabeza 0 marks an order with no resource request; with no selected cell the
                ' button does nothing.
                If DGVRecursos.Item("IdSCabeza", DGVRecursos.CurrentCell.RowIndex).Value <> 0 Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVRecursos.Item("IdSCabeza", DGVRecursos.CurrentCell.RowIndex).Value
                    f.ShowDialog()
                Else
                    MsgBox("Orden de compra sin Solicitud de Recursos.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the order has no detail lines and False when it has any. A non-numeric id
    ''' is first written back as 0, so the count is run for order 0. If an exception is caught, the
    ''' message is shown and the function returns its default, False.
    ''' </summary>
    Private Function Valida_Compra_FP() As Boolean
        Dim CantidadLineas As Int64
        If Not IsNumeric(TxtIdOCabeza.Text) Then
            TxtIdOCabeza.Text = 0
        End If
        Dim ComLinea As SqlClient.SqlCommand
        Dim LineaLeida As SqlClient.SqlDataReader
        Try
            Abre_Coneccion(False)
            ComLinea = New SqlClient.SqlCommand()
            ComLinea.CommandText = String.Format("select count(idoCabeza) CantLineas from CompOCdetalle where IdOCabeza=@IdOCabeza")
            ComLinea.Parameters.AddWithValue("@IdOCabeza", TxtIdOCabeza.Text)
            ComLinea.Connection = Conn
            LineaLeida = ComLinea.ExecuteReader
            If LineaLeida.Read Then
                ' COUNT always returns a row; the null guard falls back to 0, which counts as "no
                ' lines".
                CantidadLineas = IIf(DBNull.Value.Equals(LineaLeida.Item("CantLineas")), "0", LineaLeida.Item("CantLineas"))
                If CantidadLineas = 0 Then
                    Valida_Compra_FP = True
                Else
                    Valida_Compra_FP = False
                End If
            Else
                Valida_Compra_FP = True
            End If
            LineaLeida.Close()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Resets the machine-terms panel to defaults: the third entry of each lookup list, "No" on
    ''' every Si/No combo, and 0 in every numeric box. Each combo is cleared before its items are
    ''' added, so repeated calls do not duplicate entries.
    ''' </summary>
    Private Sub IniciaCamposPanelEditarNro()
        ComboTipoMinimo.Items.Clear()
        ComboTipoMinimo.Items.Add(aTipoMinimo(0))
        ComboTipoMinimo.Items.Add(aTipoMinimo(1))
        ComboTipoMinimo.Items.Add(aTipoMinimo(2))
        ComboTipoMinimo.SelectedIndex = 2

        ComboPeriodoFac.Items.Clear()
        ComboPeriodoFac.Items.Add(aPeriodoFac(0))
        ComboPeriodoFac.Items.Add(aPeriodoFac(1))
        ComboPeriodoFac.Items.Add(aPeriodoFac(2))
        ComboPeriodoFac.SelectedIndex = 2


        TxtCantMinimo.Text = 0

        ComboCFlete.Items.Clear()
        ComboCFlete.Items.Add("Si")
        ComboCFlete.Items.Add("No")
        ComboCFlete.Text = "No"

        TxtCantMin2T.Text = 0

        ComboCCombustible.Items.Clear()
        ComboCCombustible.Items.Add("Si")
        ComboCCombustible.Items.Add("No")
        ComboCCombustible.Text = "No"

        TxtCantMin3T.Text = 0

        ComboCAlojamiento.Items.Clear()
        ComboCAlojamiento.Items.Add("Si")
        ComboCAlojamiento.Items.Add("No")
        ComboCAlojamiento.Text = "No"

        TxtDiasParaMin.Text = 0

        ComboCMovilizacion.Items.Clear()
        ComboCMovilizacion.Items.Add("Si")
        ComboCMovilizacion.Items.Add("No")
        ComboCMovilizacion.Text = "No"


        TxtPUSinOperador.Text = 0

        ComboCColacion.Items.Clear()
        ComboCColacion.Items.Add("Si")
        ComboCColacion.Items.Add("No")
        ComboCColacion.Text = "No"

        txtHExtra.Text = 0

    End Sub

    ''' <summary>
    ''' Loads the panel for the current detail only when TxtIdODetalle holds a non-zero number. If
    ''' the procedure returns no row, every control keeps its current value, so calling
    ''' IniciaCamposPanelEditarNro first supplies the defaults.
    ''' </summary>
    Private Sub CargaCamposPanelEditarNro()
        Dim Comando As SqlClient.SqlCommand
        Dim Lee As SqlClient.SqlDataReader
        Dim dsContactos As New DataSet
        If Val(TxtIdODetalle.Text) <> 0 Then

            Abre_Coneccion(False)
            Comando = New SqlClient.SqlCommand()
            Comando.CommandText = String.Format("exec TORVEREX_compocdetMaq_editar1 @IdODetalle")
            Comando.Parameters.AddWithValue("@IdODetalle", TxtIdODetalle.Text)
            Comando.Connection = Conn
            Lee = Comando.ExecuteReader


            If Lee.Read Then
                ' A null falls back to entry 0 of the lookup list, which is not the entry 2 that
                ' the reset method selects.
                ComboTipoMinimo.Text = IIf(DBNull.Value.Equals(Lee.Item("TipoMinimo")), aTipoMinimo(0), Lee.Item("TipoMinimo"))
                ComboPeriodoFac.Text = IIf(DBNull.Value.Equals(Lee.Item("PeriodoFac")), aPeriodoFac(0), Lee.Item("PeriodoFac"))
                ComboCCombustible.Text = IIf(DBNull.Value.Equals(Lee.Item("CCombustible")), "No", Lee.Item("CCombustible"))
                ComboCMovilizacion.Text = IIf(DBNull.Value.Equals(Lee.Item("CMovilizacion")), "No", Lee.Item("CMovilizacion"))
                ComboCFlete.Text = IIf(DBNull.Value.Equals(Lee.Item("CFlete")), "No", Lee.Item("CFlete"))
                ComboCAlojamiento.Text = IIf(DBNull.Value.Equals(Lee.Item("CAlojamiento")), "No", Lee.Item("CAlojamiento"))
                ComboCColacion.Text = IIf(DBNull.Value.Equals(Lee.Item("CColacion")), "No", Lee.Item("CColacion"))
                ' Numeric columns go through CDbl and are shown with two decimals in the current
                ' culture; 1500, for example, shows as 1,500.00 under en-US settings.
                TxtCantMinimo.Text = CDbl(Lee.Item("CantMinimo")).ToString("N2")
                TxtCantMin2T.Text = CDbl(Lee.Item("CantMin2T")).ToString("N2")
                TxtCantMin3T.Text = CDbl(Lee.Item("CantMin3T")).ToString("N2")
                TxtDiasParaMin.Text = CDbl(Lee.Item("DiasParaMin")).ToString("N2")
                TxtPUSinOperador.Text = CDbl(Lee.Item("PUSinOperador")).ToString("N2")
                txtHExtra.Text = CDbl(Lee.Item("HoraExtra")).ToString("N2")
            End If
            Lee.Close()
            Cierra_Coneccion()

        End If
    End Sub
End Class
