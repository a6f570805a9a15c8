' Handles the document-level actions of the sales-note editor. These cover ending or reopening the
' note, deleting, ending and duplicating lines, bulk-filling lines from other screens, and
' choosing client, contact, branch, currency and payment terms. They also cover sending the note
' to approvers, printing, and mailing a payment link. Most actions open the shared connection with
' Abre_Coneccion, run a stored procedure keyed by client and company from VELTEVIK_ globals, close
' with Cierra_Coneccion, then refresh with Suma, Llena_Detalle and Llena_Campos in that order, so
' the totals are recomputed before lines and header are reread. Lookup dialogs are driven through
' the same globals: set the keys and mode, show the dialog, read the results back.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports System.Net.Mail
Imports System.Text
Imports System.Drawing.Drawing2D
Partial Public Class FormVNotaVentaE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Duplicar when the procedure fails, so the accept handler keeps the panel open and
    ''' skips the success message.
    ''' </summary>
    Private WDuplicaError As Boolean

    Private Sub ButtonTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminar.Click
        ' The ended state and the state ButtonEnviar sets each ask for their own confirmation; any
        ' other state runs the procedure without asking.
        If TxtEstadoOC.Text = aEstadoDoc(2) Then
            If MsgBox("¿ Esta seguro de dejar Pendiente la Nota de Venta ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Else
            If TxtEstadoOC.Text = aEstadoDoc(1) Then
                If MsgBox("Este proceso modificará las cantidades ordenadas dejandolas igual a las recibidas. A su vez, puede variar el valor final de la Orden. ¿ Esta seguro de dar por Terminada la Nota Venta ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
            End If
        End If


        Abre_Coneccion(False)

        Dim Comm1 As New SqlCommand("TORVEREX_Ventaoccabeza_Terminar", Conn)

        Comm1.CommandType = CommandType.StoredProcedure


        ' The declared sizes cap the text sent: client and company at 10 characters, user at 20.
        Dim ParamCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        ParamCliente.Value = VELTEVIK_Cliente
        Comm1.Parameters.Add(ParamCliente)

        Dim ParamEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        ParamEmpresa.Value = VELTEVIK_Empresa
        Comm1.Parameters.Add(ParamEmpresa)

        Dim ParamTipo As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        ParamTipo.Value = "Nota de Venta"
        Comm1.Parameters.Add(ParamTipo)

        Dim ParamVal5 As New SqlParameter("@IdOCabeza", SqlDbType.BigInt)
        ' Val gives 0 for an empty id.
        ParamVal5.Value = Val(TxtIdOCabeza.Text)
        Comm1.Parameters.Add(ParamVal5)

        Dim ParamUsuario As New SqlParameter("@usuario", SqlDbType.VarChar, 20)
        ParamUsuario.Value = VELTEVIK_Usuario
        Comm1.Parameters.Add(ParamUsuario)

        Dim ParamFecha As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
        ParamFecha.Value = VELTEVIK_Fecha
        Comm1.Parameters.Add(ParamFecha)

        Try
            Comm1.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Rereading the header shows the new state and, through TxtEstadoOC_TextChanged, the new
        ' caption of this button.
        Llena_Campos()
    End Sub
    Private Sub ButtonRecRecibidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecRecibidos.Click

        ' The invoiced-resources dialog takes the line id, name, resource id, note number and
        ' txtNumDD from the globals set below.
        Dim cm As New FormVentaBRecursosFactruados
        If Not IsNothing(Me.DGVRecursos.CurrentCell) Then
            ' A current cell that is not selected counts as no selection, as in the other line
            ' actions.
            If Me.DGVRecursos.CurrentCell.Selected = True Then
                VELTEVIK_LlaveActual = Me.DGVRecursos.Item("IdODetalle", Me.DGVRecursos.CurrentCell.RowIndex).Value
                ' The line id also goes to KeyBuscar, so a later reload can return to this line.
                KeyBuscar = DGVRecursos.Item("IdODetalle", Me.DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = Me.DGVRecursos.Item("Nombre", Me.DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = Me.DGVRecursos.Item("IdRec", Me.DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = TxtNroOCObra.Text
                If Len(txtNumDD.Text) = 0 Then
                    txtNumDD.Text = ""
                    VELTEVIK_LlaveActual5 = txtNumDD.Text
                Else
                    VELTEVIK_LlaveActual5 = txtNumDD.Text
                End If

                cm.ShowDialog()

            Else
                MsgBox("Debe seleccionar un registro.", 0 + 0)
            End If
        Else
            MsgBox("Debe seleccionar un registro.", 0 + 0)
        End If

    End Sub
    Private Sub ButtonCuadro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuadro.Click

    End Sub

    Private Sub ButtonCuadroComparativo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCuadroComparativo.Click

    End Sub

    ''' <summary>
    ''' Returns 0 for any id.
    ''' </summary>
    Private Function Cant_Cotizados(ByVal wcot As Long) As Integer
        Return 0
    End Function

    Private Sub ButtonAyudaSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSuc.Click
        ' Branch picker for the client in TxtIdPer; the results come back in varnum1 and varstr3,
        ' which are cleared first so values from an earlier lookup are not taken as the choice.
        Dim f As New FormBPersonasSucursal
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual = Me.TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtSucursal.Text = VELTEVIK_varnum1
        TxtNombreSucursal.Text = VELTEVIK_varstr3
    End Sub


    Private Sub btnverhisoco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnverhisoco.Click

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' VELTEVIK_LlaveActual picks which glosa list the dialog shows; the chosen text comes back
        ' in varstr1.
        Dim f As New FormVGlosasB
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 5
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtMedioInf.Text = VELTEVIK_varstr1
    End Sub
    Private Sub btnduplicarln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnduplicarln.Click
        ' Only shows the panel; the duplication runs when its accept button is pressed.
        Me.PanelIncremeto.Visible = True

    End Sub

    Private Sub BotonAceptarIncremento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonAceptarIncremento.Click
        ' Both boxes must be numeric before Duplicar runs, and Or evaluates both tests.
        If IsNumeric(TxtIncremento.Text) = False Or IsNumeric(TxtLineas.Text) = False Then
            MessageBox.Show("Ingrese valores numéricos")
        Else
            Duplicar()
            If Not WDuplicaError Then
                Me.PanelIncremeto.Visible = False
                MessageBox.Show("Lineas Duplicadas")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies the selected line through the stored procedure with the increment and line count
    ''' typed in the panel, logs an audit note when lines were flagged modified, and reloads totals,
    ''' lines and header.
    ''' </summary>
    Private Sub Duplicar()
        WDuplicaError = False

        If Not IsNothing(Me.DGVRecursos.CurrentCell) Then
            If Me.DGVRecursos.CurrentCell.Selected = True Then
                ' Remembered so that the reloaded grid can return to the duplicated line.
                KeyBuscar = Val(Me.DGVRecursos.Item("IdODetalle", Me.DGVRecursos.CurrentCell.RowIndex).Value)

                Abre_Coneccion(False)
                Dim Comm1 As New SqlCommand("TORVEREX_ventaocdetalle_duplicarUnLinea", Conn)

                Comm1.CommandType = CommandType.StoredProcedure


                Dim Paramid As New SqlParameter("@IdODetalle", SqlDbType.BigInt)
                Paramid.Value = Val(Me.DGVRecursos.Item("IdODetalle", Me.DGVRecursos.CurrentCell.RowIndex).Value)
                Comm1.Parameters.Add(Paramid)

                Dim ParamInc As New SqlParameter("@Incremento", SqlDbType.Int)
                ' Val reads the leading number, e.g. "3" gives 3; the caller has already checked
                ' IsNumeric.
                ParamInc.Value = Val(TxtIncremento.Text)
                Comm1.Parameters.Add(ParamInc)

                Dim ParamLin As New SqlParameter("@lineas", SqlDbType.Int)
                ParamLin.Value = Val(TxtLineas.Text)
                Comm1.Parameters.Add(ParamLin)

                Try
                    Dim dr As SqlDataReader

                    dr = Comm1.ExecuteReader()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    WDuplicaError = True
                End Try
                Cierra_Coneccion()

                ' The audit note is written only when WModif_Detalle is already set, and the flag
                ' is cleared afterwards.
                If WModif_Detalle Then
                    Graba_Notas("Nota de Venta", Val(TxtIdOCabeza.Text), "Modif.Rec.", "Duplica lineas de Nota de Venta Nº" & TxtNroOCObra.Text & " Obra:" & txtObra.Text)
                    WModif_Detalle = False
                End If

                ' Suma comes first so that Llena_Campos shows totals that include the new lines.
                Suma()
                Llena_Detalle()
                Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.", 0 + 0)
            End If
        Else
            MsgBox("Debe seleccionar un registro.", 0 + 0)
        End If


    End Sub

    Private Sub ButtonContrato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContrato.Click
        ' The reservation form opens in edit mode only for a saved note, one with a nonzero id,
        ' whose approval state is "Aprobado".
        If TxtIdOCabeza.Text <> 0 And TxtEstadoAprobado.Text = "Aprobado" Then
            Dim FCon As New FormVIReservaE
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual2 = "Reserva"
            VELTEVIK_LlaveActual3 = TxtNombre.Text
            VELTEVIK_LlaveActual4 = Val(TxtIdPer.Text)
            VELTEVIK_LlaveActual5 = TxtRut.Text
            VELTEVIK_LlaveActual = Val(TxtIdOCabeza.Text)
            FCon.ShowDialog()
        Else
            MsgBox("Primero debe Grabar la Nota de Venta y Aprobarla")
        End If

    End Sub
    Private Sub btncorreowpay_Click(sender As System.Object, e As System.EventArgs) Handles btncorreowpay.Click

        ' Sends the contact a payment link: it reads the mail-server options, then the company
        ' data, builds an authorisation code from the note and company, and mails an HTML body
        ' through Envia_Correo. It needs a saved, approved note and a contact address.
        If TxtIdOCabeza.Text <> 0 And TxtEstadoAprobado.Text = "Aprobado" Then

            If txtcorreocontacto.Text = "" Then
                MsgBox("Debe especificar un correo de Contacto")
                Exit Sub
            End If


            Dim stMailServidor As String = ""
            Dim StMailCuenta As String = ""
            Dim StMailClave As String = ""
            Dim stMailAprobador As String = ""

            Dim StRutEmpresa As String = ""
            Dim stRazonSocial As String = ""
            Dim stNombreEmpresa As String = ""
            Dim stDirEmpresa As String = ""

            Dim StCiudad As String = ""
            Dim Stcomuna As String = ""
            Dim stFonos As String = ""
            Dim StFaxes As String = ""
            Dim stMailEmpresa As String = ""


            Dim stWeb As String = ""
            Dim stUrlPago As String = ""

            ' PARAMETROS SERVIDOR DE CORREO SALIENTE 
            Try
                ' Each of the two reads opens and closes the shared connection on its own.
                Abre_Coneccion(False)

                Dim cmOpcion As New SqlCommand
                cmOpcion.CommandText = "exec TORVEREX_opciones_Editar @cliente,@empresa"
                cmOpcion.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
                cmOpcion.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
                ' CommandTimeout is in seconds.
                cmOpcion.CommandTimeout = 15000
                cmOpcion.Connection = Conn
                Dim drOpcion As SqlDataReader = cmOpcion.ExecuteReader

                If drOpcion.Read = True Then
                    ' Each DBNull column becomes "", so the checks below see missing settings as
                    ' empty.
                    stMailServidor = IIf(DBNull.Value.Equals(drOpcion.Item("CorreoSaliente")), "", drOpcion.Item("CorreoSaliente"))
                    StMailCuenta = IIf(DBNull.Value.Equals(drOpcion.Item("SMTPSaliente")), "", drOpcion.Item("SMTPSaliente"))
                    StMailClave = IIf(DBNull.Value.Equals(drOpcion.Item("ClaveSaliente")), "", drOpcion.Item("ClaveSaliente"))
                    stMailAprobador = IIf(DBNull.Value.Equals(drOpcion.Item("MailAprobador")), "", drOpcion.Item("MailAprobador"))
                Else
                    stMailServidor = ""
                    StMailCuenta = ""
                    StMailClave = ""
                    stMailAprobador = ""
                End If
                drOpcion.Close()

                Cierra_Coneccion()

                ' verifica si cumple para enviar el correo 
                If stMailServidor = "" Or StMailCuenta = "" Then
                    MsgBox("No es posible enviar correo , Revise parametros Servidor Correo")
                    Exit Sub
                End If

                'datos empresa 
                Abre_Coneccion(False)

                Dim cmEPresa As New SqlCommand
                cmEPresa.CommandText = "exec TORVEREX_mempresas_Editar @cliente,@empresa"
                cmEPresa.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
                cmEPresa.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
                cmEPresa.Connection = Conn
                Dim drEmpresa As SqlDataReader = cmEPresa.ExecuteReader

                If drEmpresa.Read = True Then
                    StRutEmpresa = IIf(DBNull.Value.Equals(drEmpresa.Item("Rut")), "", drEmpresa.Item("Rut"))
                    stNombreEmpresa = IIf(DBNull.Value.Equals(drEmpresa.Item("Nombre")), "", drEmpresa.Item("Nombre"))
                    stRazonSocial = IIf(DBNull.Value.Equals(drEmpresa.Item("RazonSocial")), "", drEmpresa.Item("RazonSocial"))
                    stDirEmpresa = IIf(DBNull.Value.Equals(drEmpresa.Item("Direccion")), "", drEmpresa.Item("Direccion"))
                    StCiudad = IIf(DBNull.Value.Equals(drEmpresa.Item("Ciudad")), "", drEmpresa.Item("Ciudad"))
                    Stcomuna = IIf(DBNull.Value.Equals(drEmpresa.Item("Comuna")), "", drEmpresa.Item("Comuna"))
                    stFonos = IIf(DBNull.Value.Equals(drEmpresa.Item("Fonos")), "", drEmpresa.Item("Fonos"))
                    StFaxes = IIf(DBNull.Value.Equals(drEmpresa.Item("Fax")), "", drEmpresa.Item("Fax"))
                    stMailEmpresa = IIf(DBNull.Value.Equals(drEmpresa.Item("EMail")), "", drEmpresa.Item("EMail"))
                    stWeb = IIf(DBNull.Value.Equals(drEmpresa.Item("web")), "", drEmpresa.Item("web"))
                    stUrlPago = IIf(DBNull.Value.Equals(drEmpresa.Item("UrlPagos")), "", drEmpresa.Item("UrlPagos"))
                Else
                    StRutEmpresa = ""
                    stNombreEmpresa = ""
                    stRazonSocial = ""
                    stDirEmpresa = ""
                    StCiudad = ""
                    Stcomuna = ""
                    stFonos = ""
                    StFaxes = ""
                    stWeb = ""
                    stMailEmpresa = ""
                    stUrlPago = ""

                End If
                drEmpresa.Close()
                Cierra_Coneccion()

                ' The payment site host and the company RUT both go into the link, so neither may
                ' be empty.
                If stUrlPago = "" Or StRutEmpresa = "" Then
                    MsgBox("No es posible enviar correo , Debe completar los Datos de su Empresa")
                    Exit Sub
                End If
                ' The code joins note id, client, company and RUT with "|", e.g. id 7 gives
                ' "7|<client>|<company>|<rut>", then encodes it as UTF-8 and Base64 so it travels
                ' as one token in the link and can be typed on the portal.
                Dim nombreEmpresa As String = TxtIdOCabeza.Text.Trim + "|" + VELTEVIK_Cliente + "|" + VELTEVIK_Empresa + "|" + StRutEmpresa
                Dim nombreEmpresa64 As String
                ' Obtiene los bytes de cada caracter en la cadena.
                Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(nombreEmpresa)
                ' transforma a base 64 para poder enviarlo a el correo
                nombreEmpresa64 = System.Convert.ToBase64String(bytes)

                ' NOMBRE DESTINATARIO 
                Dim stDestinatario As String = ""

                ' The greeting uses the client's name, or the contact's when the name is blank.
                If TxtNombre.Text.Trim = String.Empty Then
                    stDestinatario = TxtAtencion.Text
                Else
                    stDestinatario = TxtNombre.Text
                End If


                Dim mailTo As String = txtcorreocontacto.Text

                Dim cuerpo As String = "Estimado : <B>" & stDestinatario.ToUpper & "</B><br>"
                ' One client code gets its own opening line and signature; every other client is
                ' signed with the company name.
                If VELTEVIK_Cliente = "LAMAR" Then
                    cuerpo = cuerpo + "Hostal Pinares, cuya raz&oacute;n social es "
                End If
                cuerpo = cuerpo + stRazonSocial.ToUpper + ", RUT: " + StRutEmpresa.ToUpper + " envía a Ud.<br>"
                cuerpo = cuerpo + "Cupón de pago para pagar su reserva vía Transbank.<br><br>"


                cuerpo = cuerpo + "PARA CONTINUAR HAGA CLIC <a href='http://" + stUrlPago + "/detalleServicio.php?param=" + nombreEmpresa64 + "'>AQUI</a>"
                cuerpo = cuerpo + "<br><br>Tambien puede ingresar a Nuestro portal de Pago : <b>http://" + stUrlPago + "/IngresoCodigo.php</b><br>"


                cuerpo = cuerpo + "Codigo de Autorizacion : <b>" + nombreEmpresa64 + "</b><br><br>"

                cuerpo = cuerpo + "Atte.<br>"

                If VELTEVIK_Cliente = "LAMAR" Then
                    cuerpo = cuerpo + "Recepci&oacute;n Hostal Pinares<br>"
                    cuerpo = cuerpo + "Telefonos :" + stFonos + " " + StFaxes + "<br>"
                    cuerpo = cuerpo + "Web : " + stWeb
                Else
                    cuerpo = cuerpo + stNombreEmpresa.ToUpper & "<br>"
                    cuerpo = cuerpo + "Telefonos :" + stFonos + " " + StFaxes + "<br>"
                    cuerpo = cuerpo + "Web : " + stWeb
                End If


                If mailTo <> "" Then
                    Envia_Correo(stMailServidor,
                                 StMailCuenta,
                                 StMailClave,
                                 mailTo,
                                 "Orden Pago Generada ",
                                 cuerpo,
                                 "")
                End If

                ' The confirmation appears whenever no exception reached this point.
                MsgBox("Informacion de Pago Enviado a Contacto")
            Catch ex As Exception
                ' Closing here too covers a failure while a connection is open.
                Cierra_Coneccion()
                MsgBox("Ocurrio un Error al Enviar Correo" & ex.Message)
            End Try
        Else
            MsgBox("Primero debe Grabar la Nota de Venta y Aprobarla")
        End If


    End Sub

    Private Sub ButtonActCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActCompra.Click
        LLenarActivos()
    End Sub

    Private Sub ButtonDesdeInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDesdeInv.Click
        ' Sets the source key read by the line-adding routine before calling it.
        VELTEVIK_LlaveActual3 = "DesdeInvetarios"
        Nueva_LineaRec()
    End Sub

    ''' <summary>
    ''' Keeps the Terminar button caption naming the opposite state; any other state leaves the
    ''' caption as it was.
    ''' </summary>
    Private Sub TxtEstadoOC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtEstadoOC.TextChanged
        If TxtEstadoOC.Text = "Pendiente" Then
            ButtonTerminar.Text = "Terminar"
        Else
            If TxtEstadoOC.Text = "Terminado" Then
                ButtonTerminar.Text = "Pendiente"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the accumulated-totals procedure once per grid row, opening and closing the connection
    ''' each time, then reloads the lines; an error on one row is shown and the loop goes on.
    ''' </summary>
    Private Sub LLenarActivos()
        For Each fila As DataGridViewRow In DGVRecursos.Rows

            Abre_Coneccion(False)

            Dim Comm1 As New SqlCommand("TORVEREX_DocumentosVenta_ActualizaAcumulados", Conn)

            Comm1.CommandType = CommandType.StoredProcedure


            Dim ParamTipDoc2 As New SqlParameter("@Tipo", SqlDbType.VarChar, 10)
            ParamTipDoc2.Value = "Nota de VentaE"
            Comm1.Parameters.Add(ParamTipDoc2)

            Dim id As Long = fila.Cells("IdODetalle").Value
            Dim paramid As New SqlParameter("@id", SqlDbType.BigInt)
            paramid.Value = id
            Comm1.Parameters.Add(paramid)

            Try
                Dim dr As SqlDataReader

                dr = Comm1.ExecuteReader()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            Cierra_Coneccion()

        Next

        Llena_Detalle()
    End Sub


    ''' <summary>
    ''' Deletes every row whose Sel box is ticked, after checking that the grid has rows, that at
    ''' least one is ticked, and that the user confirms.
    ''' </summary>
    Private Sub btnEliminarSel_Click(sender As System.Object, e As System.EventArgs) Handles btnEliminarSel.Click
        If DGVRecursos.Rows.Count = 0 Then
            MsgBox("No existen Filas a Eliminar")
            Exit Sub
        End If
        Dim TieneMarcado As Boolean = False

        For Each fila As DataGridViewRow In DGVRecursos.Rows
            Dim marcado As Boolean = Convert.ToBoolean(fila.Cells("Sel").Value)
            If marcado Then
                TieneMarcado = True
                Exit For
            End If
        Next

        If TieneMarcado = False Then
            MsgBox("Debe Marcar las Filas a Eliminar")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar las filas seleccionas?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        ' Each ticked row is deleted with its own call; a failure is shown and the loop goes on
        ' with the next row.
        For Each fila As DataGridViewRow In DGVRecursos.Rows
            Dim marcado As Boolean = Convert.ToBoolean(fila.Cells("Sel").Value)
            If marcado Then
                Try
                    Abre_Coneccion(False)
                    Dim Comm1 As New SqlCommand("TORVEREX_Ventaocdetalle_Eliminar", Conn)
                    Comm1.CommandType = CommandType.StoredProcedure

                    Dim ParamVal5 As New SqlParameter("@IdODetalle", SqlDbType.BigInt)
                    ' The id is passed as text into a BigInt parameter and converted when the
                    ' command runs.
                    ParamVal5.Value = fila.Cells("IdODetalle").Value.ToString
                    Comm1.Parameters.Add(ParamVal5)

                    Dim ParamCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    ParamCliente.Value = VELTEVIK_Cliente
                    Comm1.Parameters.Add(ParamCliente)

                    Dim ParamEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    ParamEmpresa.Value = VELTEVIK_Empresa
                    Comm1.Parameters.Add(ParamEmpresa)

                    Dim ParamUsuario As New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
                    ParamUsuario.Value = VELTEVIK_Usuario
                    Comm1.Parameters.Add(ParamUsuario)

                    Dim ParamFecha As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
                    ParamFecha.Value = VELTEVIK_Fecha
                    Comm1.Parameters.Add(ParamFecha)

                    Comm1.ExecuteReader()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()

            End If

        Next
        ' The header is reread only once, after all deletions.
        Llena_Campos()

    End Sub

    Private Sub PanelCabeza_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelCabeza.Paint

    End Sub

    ''' <summary>
    ''' Ticks Sel on every row and highlights it, so btnEliminarSel can then delete all the lines.
    ''' </summary>
    Private Sub ButtonSel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSel.Click
        Dim i As Integer
        For i = 0 To (Me.DGVRecursos.RowCount - 1)
            DGVRecursos.Item("Sel", i).Value = True
            Me.DGVRecursos.Rows.Item(i).DefaultCellStyle.BackColor = Color.LightYellow
        Next

    End Sub

    ''' <summary>
    ''' Recomputes the note's header totals from its lines, in the database.
    ''' </summary>
    Private Sub Suma()
        ' The connection is closed in the Catch as well, so a failed sum does not leave it open.
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand
            Comando.CommandText = "exec TORVEREX_Ventaoccabeza_Suma @Cliente, @Empresa, @IdOCabeza"
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@IdOCabeza", Val(TxtIdOCabeza.Text))
            Comando.Connection = Conn
            Comando.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch Ex As Exception
            Cierra_Coneccion()
            MsgBox(Ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The payment terms stored on the client record for TxtIdPer, or "" when none.
    ''' </summary>
    Private Function Lee_FormaPago() As String
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Dim SQLCm As SqlCommand = New SqlCommand
        SQLCm.CommandText = "exec TORVEREX_mperproveedores_Editar @cliente,@empresa,@idper"
        SQLCm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        SQLCm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        SQLCm.Parameters.AddWithValue("@idper", TxtIdPer.Text)
        SQLCm.Connection = Conn
        dr = SQLCm.ExecuteReader
        If dr.Read Then
            ' The result goes through the function name; DBNull becomes "".
            Lee_FormaPago = IIf(DBNull.Value.Equals(dr("FormaPago")), "", dr("FormaPago"))
        Else
            Lee_FormaPago = ""
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Writes the payment terms in TxtFormaPago to the client record for TxtIdPer.
    ''' </summary>
    Private Sub Grabar_FormaPago()
        Abre_Coneccion(False)
        Dim SqlCm As SqlCommand = New SqlCommand
        SqlCm.CommandText = "exec TORVEREX_mperproveedores_GrabarFormaPago @cliente,@empresa,@idper,@formapago"
        SqlCm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        SqlCm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        SqlCm.Parameters.AddWithValue("@idper", TxtIdPer.Text)
        SqlCm.Parameters.AddWithValue("@formapago", TxtFormaPago.Text)
        SqlCm.Connection = Conn
        SqlCm.ExecuteNonQuery()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Shows in TxtCambio the rate of the currency in TxtMoneda on the emission date, or 1 when
    ''' there is no currency, no rate, or the company-currency rate is negative.
    ''' </summary>
    Private Sub calcularcambio()
        ' An empty currency gives rate 1 without querying.
        If TxtMoneda.Text = "" Then
            TxtCambio.Text = 1
            Exit Sub
        End If
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = "exec TORVEREX_calculacambiomoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha"
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
        cmd.Parameters.AddWithValue("@Fecha", CStr(DTPFEmision.Value))
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader
        Dim Hay As Boolean = dr.Read
        If Hay Then
            ' The results go into the form fields parDoc and CambioAMonedaEmp, which keep their
            ' values after this call.
            parDoc = IIf(DBNull.Value.Equals(dr("parDoc")), "", dr("parDoc"))
            CambioAMonedaEmp = IIf(DBNull.Value.Equals(dr("CombioAMonedaEmp")), "", dr("CombioAMonedaEmp"))
        End If
        dr.Close()
        Cierra_Coneccion()
        ' E.g. parDoc 850.5 with a company rate of 1 shows 850.5 with five decimals, while parDoc
        ' 0 or a negative company rate shows 1.
        If Not Hay Or Val(CambioAMonedaEmp) < 0 Or Val(parDoc & "") = 0 Then
            TxtCambio.Text = 1
        Else
            TxtCambio.Text = CDbl(parDoc).ToString("N5")
        End If
    End Sub

    ''' <summary>
    ''' Puts the signed-in user's name as the requester and loads the lines.
    ''' </summary>
    Private Sub Llena_Solicita()
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        cm.CommandText = "exec TORVEREX_admin_usuarios_Editar @Cliente, @Usuario"
        ' If(x, "") sends "" when the global is Nothing.
        cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        cm.Connection = Conn
        Dim dr As SqlDataReader = cm.ExecuteReader
        If dr.Read = True Then
            TxtSolicita.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
        End If
        dr.Close()
        Cierra_Coneccion()
        ' The lines load after the requester, so callers need no separate Llena_Detalle.
        Llena_Detalle()
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        ' OrElse stops before .Selected when there is no current cell.
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' A line already invoiced keeps its invoices; they must be removed first.
        If Val(DGVRecursos.Item("CantCompra", DGVRecursos.CurrentCell.RowIndex).Value & "") <> 0 Or Val(DGVRecursos.Item("TotalCompra", DGVRecursos.CurrentCell.RowIndex).Value & "") <> 0 Then
            MsgBox("Registro con Facturas. Debe eliminarlas para continuar.")
            Exit Sub
        End If
        ' Kept so that the reload can return to this position in the grid.
        KeyBuscar = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Comm1 As New SqlCommand("TORVEREX_Ventaocdetalle_Eliminar", Conn)
            Comm1.CommandType = CommandType.StoredProcedure
            Comm1.Parameters.Add("@IdODetalle", SqlDbType.BigInt).Value = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
            Comm1.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Comm1.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Comm1.Parameters.Add("@Usuario", SqlDbType.VarChar, 20).Value = VELTEVIK_Usuario
            Comm1.Parameters.Add("@fecha", SqlDbType.VarChar, 10).Value = VELTEVIK_Fecha
            Comm1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Records the deletion in the note's audit trail and clears the modification flag.
        Graba_Notas("Nota de Venta", CLng(Val(TxtIdOCabeza.Text)), "Modif.Rec.", "Elimina Producto de Nota de Venta Nº" + TxtNroOCObra.Text + " Obra:" + txtObra.Text)
        WModif_Detalle = False
        Suma()
        Llena_Detalle()
        Llena_Campos()
        ' Changing the lines voids approval: the state goes back to aEstadoAprobado(0), the
        ' approval button stays off until the note is sent again, and the recorded approvers for
        ' aTipoDocAprobadores(26) are removed.
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False
        Borra_Aprobadores(aTipoDocAprobadores(26), Val(TxtIdOCabeza.Text))
    End Sub

    Private Sub ButtonRecTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecTerminar.Click
        If IsNothing(DGVRecursos.CurrentCell) OrElse Not DGVRecursos.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        KeyBuscar = DGVRecursos.Item("IdODetalle", DGVRecursos.CurrentCell.RowIndex).Value
        ' A line in aEstadoLinea(0) is asked about ending and any other line about reopening; only
        ' the confirmation wording depends on this.
        If DGVRecursos.Item("EstadoLinea", DGVRecursos.CurrentCell.RowIndex).Value & "" = aEstadoLinea(0) Then
            If MsgBox("¿ Esta seguro de dar por Terminada la linea ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Else
            If MsgBox("¿ Esta seguro de dejar Pendiente la linea ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If
        Abre_Coneccion(False)
        Dim Comm1 As New SqlCommand("TORVEREX_Ventaocdetalle_Terminar", Conn)
        Comm1.CommandType = CommandType.StoredProcedure
        ' The id sent is KeyBuscar, just taken from the selected row.
        Comm1.Parameters.Add("@IdODetalle", SqlDbType.BigInt).Value = KeyBuscar
        Try
            Comm1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        ' The audit viewer takes the document type in LlaveActual and the id in LlaveActual2.
        VELTEVIK_LlaveActual = "Nota de Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdOCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        f.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        ' Attachments hang on a saved id, so an unsaved note is refused.
        If Val(TxtIdOCabeza.Text) = 0 Then
            MsgBox("Debe Grabar Documento")
            Exit Sub
        End If
        Dim f As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Nota de Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdOCabeza.Text)
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends the note to its approvers: records them, mails them, and leaves the note sent.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        ' An ended note and an approved one cannot be sent; each needs its state changed first.
        If TxtEstadoOC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If
        ' The amount put to the approvers is the total in company currency, e.g. total 100 at rate
        ' 850 gives 85000.
        Graba_Aprobadores(txtObra.Text, aTipoDocAprobadores(26), Val(TxtIdOCabeza.Text), Val(TxtTotal.Text) * Val(TxtCambio.Text))
        Envia_Email_Aprobadores(txtObra.Text, aTipoDocAprobadores(26), "Nota de Venta", TxtNroOCObra.Text, Val(TxtIdOCabeza.Text))
        ButtonAprobado.Enabled = True
        ' The approval state is recomputed from the approvers just recorded.
        TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, aTipoDocAprobadores(26), Val(TxtIdOCabeza.Text))
        ' Only a note in the initial state moves to aEstadoDoc(1) and has that change logged;
        ' notes already past it keep their state.
        If TxtEstadoOC.Text = aEstadoDoc(0) Then
            TxtEstadoOC.Text = aEstadoDoc(1)
            Graba_Estados("Nota de Venta", Val(TxtIdOCabeza.Text), "Estado", TxtEstadoOC.Text)
        End If
        ' Saves the header so the new states persist before the audit note is written.
        Grabar()
        Graba_Notas("Nota de Venta", Val(TxtIdOCabeza.Text), "Enviar", "Envia Mail Aprobadores Nota de Venta Nº" & TxtNroOCObra.Text & " Obra:" & txtObra.Text)
        ' After a send the form stays in edit mode.
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")
    End Sub

    ''' <summary>
    ''' A new client clears the contact and the branch, which belonged to the previous client;
    ''' payment terms come from the client record only while still empty.
    ''' </summary>
    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        If TxtFormaPago.Text = "" Then
            TxtFormaPago.Text = Lee_FormaPago()
        End If
    End Sub

    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAtencion.Click
        Dim f As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtIdAtencion.Text = VELTEVIK_varnum1
        TxtSucursal.Text = VELTEVIK_varnum2
        TxtAtencion.Text = VELTEVIK_varstr1
        TxtNombreSucursal.Text = ""
        ' A contact may carry a branch, whose name is looked up; an unknown or zero branch is set
        ' back to 0.
        If Val(TxtSucursal.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand
            Comando.CommandText = "exec TORVEREX_mpersucursales_editar @Sucursal"
            Comando.Parameters.AddWithValue("@Sucursal", TxtSucursal.Text)
            Comando.Connection = Conn
            Dim Lector As SqlDataReader = Comando.ExecuteReader
            If Lector.Read Then
                TxtNombreSucursal.Text = IIf(DBNull.Value.Equals(Lector.Item("Descripcion")), "", Lector.Item("Descripcion"))
            Else
                TxtSucursal.Text = 0
            End If
            Lector.Close()
            Cierra_Coneccion()
        Else
            TxtSucursal.Text = 0
        End If
    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1
        ' A new currency changes the rate, so it is recomputed at once.
        calcularcambio()
    End Sub

    Private Sub ButtonAyudaFormaPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        TxtFormaPago.Text = VELTEVIK_varstr1
        ' The due date moves by the days of the payment terms chosen.
        DTPFechaVence.Value = CALCULA_FVENCE(DTPFEmision.Value, DTPFEmision.Value, DTPFechaVence.Value, VELTEVIK_varnum1)
    End Sub

    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text = "" Then Exit Sub
        If VELTEVIK_Pais = "Chile" Then
            ' For Chile the RUT is left-padded with zeros to 10 characters, e.g. "1234567-8"
            ' becomes "01234567-8"; Math.Max keeps Mid from getting a negative length on longer
            ' input.
            TxtRut.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut.Text))) & TxtRut.Text
        End If
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand
        ' The literal '' fills the positional id argument, so the person is found by RUT alone.
        Comando.CommandText = "exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut"
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@Rut", TxtRut.Text)
        Comando.Connection = Conn
        Dim Lector As SqlDataReader = Comando.ExecuteReader
        If Lector.Read Then
            ' A RUT that is found sets id and name; one that is not found is reported and both are
            ' reset.
            TxtIdPer.Text = IIf(DBNull.Value.Equals(Lector.Item("IdPer")), "", Lector.Item("IdPer"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(Lector.Item("Nombre")), "", Lector.Item("Nombre"))
        Else
            MsgBox("Cliente No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""
        End If
        Lector.Close()
        Cierra_Coneccion()
        If TxtFormaPago.Text = "" Then
            TxtFormaPago.Text = Lee_FormaPago()
        End If
    End Sub

    ' The VAT typed by hand gives the total with the net and exempt amounts.
    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        ' E.g. net 1000, exempt 0 and VAT 190 give 1190, shown with two decimals.
        TxtTotal.Text = (Val(TxtNeto.Text) + Val(TxtExento.Text) + Val(TxtIva.Text)).ToString("N2")
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If Val(TxtIdOCabeza.Text) = 0 Then
            MsgBox("Debe Grabar Documento")
            Exit Sub
        End If
        Try
            Dim NReporting As New Reporting(VELTEVIK_Cliente)
            ' An approved note prints with the CF report, any other note with SF.
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                NReporting.BuscaReporte(VELTEVIK_Empresa, "Imp_NotaVentaCF")
            Else
                NReporting.BuscaReporte(VELTEVIK_Empresa, "Imp_NotaVentaSF")
            End If
            Dim Parametros As ArrayList = New ArrayList
            Dim ParamItem As List(Of String)
            ParamItem = New List(Of String)
            ' Each report parameter is a list of name, value and flag; the Boolean False is stored
            ' as the string "False".
            ParamItem.Add("Empresa") : ParamItem.Add(VELTEVIK_Empresa) : ParamItem.Add(False)
            Parametros.Add(ParamItem)
            ParamItem = New List(Of String)
            ParamItem.Add("IdOCabeza") : ParamItem.Add(TxtIdOCabeza.Text) : ParamItem.Add(False)
            Parametros.Add(ParamItem)
            NReporting.CargaParametros(Parametros)
            NReporting.ShowDialog()
        Catch Ex As Exception
            MsgBox(Ex.Message.ToString)
        End Try
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim f As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Nota de Venta"
        VELTEVIK_LlaveActual2 = Val(TxtIdOCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroOCObra.Text)
        f.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim Maprob As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(26)
        VELTEVIK_LlaveActual2 = Val(TxtIdOCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroOCObra.Text)
        ' The approval dialog is told whether the note may still change: "No" for an ended note,
        ' "Si" otherwise.
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoOC.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = TxtEstadoAprobado.Text
        Maprob.ShowDialog()
        ' The dialog returns the chosen state in varstr1; an empty result means nothing was
        ' chosen, so the state is recomputed from the approvers. Only a real change is logged.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Graba_Notas("Nota de Venta", Val(TxtIdOCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " + TxtEstadoAprobado.Text + ". " + "Nota de Venta Nº" + TxtNroOCObra.Text + " " + "Obra:" + txtObra.Text)
            End If
        Else
            TxtEstadoAprobado.Text = CHEQUEA_ESTADOAPROBADO(VELTEVIK_Cliente, VELTEVIK_Empresa, aTipoDocAprobadores(26), Val(TxtIdOCabeza.Text))
        End If
        ' Grabar runs in every case, so the state shown is saved.
        Grabar()
    End Sub

    ' After any of the multiple selections the lines, totals and header are reloaded and the
    ' note goes back to waiting for approval.
    Private Sub Recarga_TrasSeleccion()
        Suma()
        Llena_Detalle()
        Llena_Campos()
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False
        Borra_Aprobadores(aTipoDocAprobadores(26), Val(TxtIdOCabeza.Text))
    End Sub

    Private Sub ButtonLlenarPptoMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarPptoMult.Click
        ' Reads the budget id of the current obra, stops if the obra is not found, then opens the
        ' budget multi-select with that id, the note id, the rate and the first two characters of
        ' the mode text.
        Dim xId As Long
        Abre_Coneccion(False)
        Dim cm As New SqlCommand
        cm.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        cm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cm.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        cm.Connection = Conn
        Dim dr As SqlDataReader = cm.ExecuteReader
        If dr.Read Then
            ' Appending "" and using Val turn a null budget id into 0.
            xId = Val(dr.Item("IdPptoTrabajo") & "")
            dr.Close()
            Cierra_Coneccion()
        Else
            dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        Dim myform As New FormBRecursosPresupuestoOCMult
        VELTEVIK_LlaveActual = xId
        VELTEVIK_LlaveActual2 = TxtIdOCabeza.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        VELTEVIK_LlaveActual4 = Mid(ComboModoOC.Text, 1, 2)
        VELTEVIK_AccionActual = "Seleccionar"
        myform.ShowDialog()
        Recarga_TrasSeleccion()
    End Sub

    Private Sub ButtonLlenarSRMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarSRMult.Click
        Dim myform As New FormBCompraSRRecursosMultOC
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdOCabeza.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        VELTEVIK_LlaveActual4 = Mid(ComboModoOC.Text, 1, 2)
        VELTEVIK_LlaveActual5 = False
        VELTEVIK_LlaveActual8 = False
        myform.ShowDialog()
        Recarga_TrasSeleccion()
    End Sub

    Private Sub ButtonLlenarSCMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarSCMult.Click
        Dim myform As New FormBCompraSCRecursosMultOC
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdOCabeza.Text
        VELTEVIK_LlaveActual2 = TxtIdPer.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        ' Unlike the other two fills, this one passes the whole mode text and the client id.
        VELTEVIK_LlaveActual4 = ComboModoOC.Text
        VELTEVIK_LlaveActual5 = False
        myform.ShowDialog()
        Recarga_TrasSeleccion()
    End Sub

End Class
