' Handles cheque printing and supplier payment notices for an accounting voucher shown in
' DGVCuentas, and loads a treasury payments grid. Button4 opens the cheque panel and fills in a
' suggested payer. ButtonGrabarNro then prints the cheque either through a Crystal report or by
' drawing directly on the page in print_PrintPage. All of these read the same state: the current
' row of DGVCuentas, txtpagador, Cb_formacheque and chkCruzado. Every database step opens the
' shared Conn with Abre_Coneccion and closes it with Cierra_Coneccion before returning.
Imports System.Data.SqlClient
Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the cheque options to their defaults, then needs a current cell that is also
    ''' selected. The suggested payer is the RazonSocial of a person on another detail line of the
    ''' same voucher, and only the first row read is used. For example, with the bank line selected
    ''' and one supplier line on the voucher, the supplier's name is filled in.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        txtpagador.Text = ""
        Cb_formacheque.SelectedIndex = 0
        chkCruzado.Checked = False
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected = True Then
                ' Up to 10 grid rows are accepted; an 11th row makes the voucher too long for a
                ' cheque and the panel stays closed.
                If DGVCuentas.Rows.Count > 10 Then
                    MsgBox("Comprobante Contable no puede tener mas de 10 Lineas para Impresion de Cheque")
                    Exit Sub
                Else
                    PanelEditarNro.Visible = True
                    Abre_Coneccion(False)
                    Dim cmd2 As New SqlClient.SqlCommand
                    ' The selected line's IdMovtoDet is excluded so the payer comes from a
                    ' counterpart line rather than the line being paid from. Val turns non-numeric
                    ' text into 0, so an empty TxtIdMovto matches voucher 0.
                    cmd2.CommandText = String.Format("Select c.RazonSocial from contmovtodetalle a inner join mpersonas c on a.IdPer = c.IdPer  where a.Idmovto = " & Val(TxtIdMovto.Text) & " and a.IdmovtoDet <> " & Val(DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value.ToString))
                    cmd2.Connection = Conn
                    Dim dr2 As SqlClient.SqlDataReader
                    dr2 = cmd2.ExecuteReader()

                    If dr2.Read Then
                        txtpagador.Text = dr2.Item("RazonSocial").ToString
                    Else
                        txtpagador.Text = ""
                    End If
                    dr2.Close()
                    Cierra_Coneccion()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads the print file from the current row, so a current cell must exist (set when the panel
    ''' was opened). The option ImpVoucherHojaContinua picks the path: exactly "No" uses the Crystal
    ''' report; any other value, including empty, draws the cheque directly through imprimir.
    ''' </summary>
    Private Sub ButtonGrabarNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarNro.Click
        Dim ArchivoImp As String = DGVCuentas("ArchivoImp", DGVCuentas.CurrentCell.RowIndex).Value.ToString

        If ArchivoImp = "" Then
            MsgBox("Archivo NO definido. Especifique en Plan de cuentas.")
        Else
            Try
                Dim Lee_Hojacontinua As String
                Lee_Hojacontinua = Lee_Opciones("ImpVoucherHojaContinua")

                If Lee_Hojacontinua = "No" Then
                    Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                    Dim frm As New FormInformes


                    reporte.Load(VELTEVIK_RutaInformes & "\" & ArchivoImp)

                    reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)


                    'Recorre el objeto database del reporte y asigna la conexión con SetLogOnInfo
                    Dim table As CrystalDecisions.CrystalReports.Engine.Table
                    ' One ConnectionInfo object is reused for every table, and its properties are
                    ' set again on each pass before being applied.
                    Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
                    For Each table In reporte.Database.Tables
                        With crConnectionInfo
                            .ServerName = VELTEVIK_Conn_ftp
                            .DatabaseName = VELTEVIK_Conn_bdatos
                            .UserID = VELTEVIK_Conn_usuario
                            .Password = VELTEVIK_Conn_clave
                        End With
                        Dim crTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
                        crTableLogonInfo.ConnectionInfo = crConnectionInfo
                        table.ApplyLogOnInfo(crTableLogonInfo)
                        table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                        ' Qualifies each table as database.dbo.name, so the report reads from the
                        ' configured database instead of the one stored in the report file.
                        table.Location = VELTEVIK_Conn_bdatos + ".dbo." & table.Name
                    Next

                    ' Any exception from loading, logon or parameter setting is caught below and
                    ' shown in a message box, so nothing is printed.
                    reporte.SetParameterValue("@IdMovto", TxtIdMovto.Text)
                    reporte.SetParameterValue("@IdMovtoDet", DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value)
                    reporte.SetParameterValue("@NOMBREPAGADOR", txtpagador.Text)
                    reporte.SetParameterValue("FormaCheque", Cb_formacheque.Text)
                    reporte.SetParameterValue("Cruzar", chkCruzado.Checked)


                    ' The Usuario parameter is set only for three client codes; for every other
                    ' client the report gets no Usuario value from here.
                    If VELTEVIK_Cliente = "SOLREBEX" Or VELTEVIK_Cliente = "DEMOGT" Or VELTEVIK_Cliente = "PRIVOVEX" Then
                        reporte.SetParameterValue("Usuario", VELTEVIK_Usuario)


                    End If

                    ' The viewer is modal, and the report is closed and disposed only after it
                    ' returns, because the viewer reads from the report while it is open.
                    frm.CrystalReportViewer1.ReportSource = reporte
                    frm.ShowDialog()
                    reporte.Close()
                    reporte.Dispose()

                Else
                    imprimir(False)
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Passes the voucher number, year and month to the export form as plain text.
    ''' </summary>
    Private Sub btnExportarNomina_Click(sender As Object, e As EventArgs) Handles btnExportarNomina.Click
        Dim frm As New FormBContPagoExportar()
        frm.sNumVoucher = TxtNroMovto.Text
        frm.sAnio = TextBox1.Text
        frm.sMes = TextBox2.Text
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Hides the panel and clears the payer, so the next opening starts empty.
    ''' </summary>
    Private Sub ButtonSalirNro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelEditarNro.Visible = False
        txtpagador.Text = ""
    End Sub

    ''' <summary>
    ''' After a yes/no confirmation, this handles each row whose Sel1 box is checked. For each one
    ''' it looks up the supplier's email, builds an HTML notice, sends it, records a note and sends
    ''' a copy to the requester.
    ''' </summary>
    Private Sub btnNotificarProveedor_Click(sender As Object, e As EventArgs) Handles btnNotificarProveedor.Click


        If MsgBox("¿ Esta Seguro de Notificar el Pago al Proveedor ?", vbYesNo) = vbNo Then
            Exit Sub
        End If
        Dim SolicitanteNombre As String = ""
        Dim SolicitanteEmail As String = ""
        Dim SolicitanteCelular As String = ""

        ' The signature block is filled only when VELTEVIK_Obra is set. Otherwise name, email and phone
        ' go out blank.
        If VELTEVIK_Obra <> "" Then
            Dim dtDatos = New DataTable
            dtDatos = TRAERDATOS_GENERICO("Exec TORVEREX_admin_usuarios_Editar '" & VELTEVIK_Cliente.Replace("'", "''") & "','" & VELTEVIK_Usuario.Replace("'", "''") & "'")

            ' If the procedure returns several rows, the values from the last row are kept.
            For Each dRowNotif As DataRow In dtDatos.Rows
                SolicitanteNombre = dRowNotif("Nombre").ToString()
                SolicitanteEmail = dRowNotif("Email").ToString()
                SolicitanteCelular = dRowNotif("Fono").ToString()
            Next
        End If

        Dim NuevoProveedorEmail As String = ""

        Dim Html As String
        Dim Asunto As String

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sCorreoSaliente = Lee_Opciones("CorreoSaliente")
            Dim sServidorSaliente = Lee_Opciones("SMTPSaliente")
            Dim sClaveSaliente = Lee_Opciones("ClaveSaliente")

            ' Exit Sub here is inside the outer Try, so its Finally still restores the cursor.
            If DGVCuentas.Rows.Count = 0 Then
                MsgBox("No existen Filas Seleccionadas")
                Exit Sub
            End If

            Try

                For Each Row As DataGridViewRow In DGVCuentas.Rows
                    ' A cell value of Nothing converts to False, so rows whose box was never
                    ' touched are skipped.
                    Dim Sel As Boolean = Convert.ToBoolean(Row.Cells("Sel1").Value)
                    If (Sel) Then
                        Dim TipoDocumento As String = Row.Cells("TipoDoc").Value.ToString()
                        Dim NumeroDocumento As String = Row.Cells("NroDoc").Value.ToString()
                        Dim CodigoProveedor As String = Row.Cells("IdPer").Value.ToString()
                        Dim FechaEmision As String = Row.Cells("FechaDoc").Value.ToString()
                        Dim FechaVencimiento As String = Row.Cells("FechaVence").Value.ToString()
                        Dim MontoPagado As String = Row.Cells("Debe").Value.ToString()
                        Dim _ArchivoAdjunto As String = String.Empty
                        Asunto = "CANCELACION DE DOCUMENTO " + TipoDocumento + " N° " + NumeroDocumento
                        ' Cleared for every row so a previous supplier's address is not reused
                        ' when this lookup finds none.
                        NuevoProveedorEmail = ""
                        Abre_Coneccion(False)
                        Dim dr As SqlClient.SqlDataReader = Nothing
                        ' The Finally closes the reader and connection even if the query throws.
                        ' The exception then reaches the catch below and stops the loop, so the
                        ' remaining rows are not handled.
                        Try
                            Dim cmd As New SqlClient.SqlCommand
                            cmd.CommandText = String.Format("TORVEREX_contacto_Mail '" & VELTEVIK_Cliente.Replace("'", "''") & "','" & VELTEVIK_Empresa.Replace("'", "''") & "','" & CodigoProveedor.Replace("'", "''") & "'")
                            cmd.Connection = Conn
                            dr = cmd.ExecuteReader()
                            If dr.Read = True Then
                                NuevoProveedorEmail = dr("Email").ToString
                            End If
                        Finally
                            If dr IsNot Nothing Then dr.Close()
                            Cierra_Coneccion()
                        End Try

                        Html = "<b>Estimado(s) " + Row.Cells("Nombre").Value.ToString() + "</b><br>"
                        Html = Html + "De nuestra consideración: </b><br>"
                        Html = Html + "Se ha procedido a dar orden de pago del documento </b><br>"
                        Html = Html + "<table><tr><td>Documento</td><td>N° Documento</td><td>Fecha Emisión</td><td>Fecha Vencimiento</td><td>Monto Pagado</td></tr>"
                        Html = Html + "<tr><td>" + TipoDocumento + "</td><td>" + NumeroDocumento + "</td><td>" + FechaEmision + "</td><td>" + FechaVencimiento + "</td><td>" + MontoPagado + "</td></tr>"
                        Html = Html + "</table><br><br>"
                        Html = Html + "Agradezco su gentil atencion.<br><br>"
                        Html = Html + "<b>" + SolicitanteNombre + "</b><br>"
                        Html = Html + "<b>E-Mail :  " + SolicitanteEmail + "</b><br>"
                        Html = Html + "<b>Telefono :" + SolicitanteCelular + "</b><br>"

                        ' A supplier without an email gets no mail of its own.
                        If NuevoProveedorEmail <> "" Then
                            Envia_Correo(sCorreoSaliente, sServidorSaliente, sClaveSaliente,
                                 NuevoProveedorEmail,
                                 Asunto,
                                 Html,
                                 _ArchivoAdjunto)
                        End If
                        ' The note is recorded whether or not a supplier email was sent. CLng
                        ' needs a numeric document number: "00123" becomes 123, while letters
                        ' throw and end the loop.
                        Graba_Notas(TipoDocumento, CLng((NumeroDocumento)), "Enviar Proveedor", "Envia Mail a Proveedores - Cancelacion de Documento " + TipoDocumento + " N° " + NumeroDocumento)

                        ' The requester gets the same body with "COPIA - " in front of the
                        ' subject, only when their email is not blank.
                        If SolicitanteEmail.Trim <> "" Then
                            Envia_Correo(sCorreoSaliente, sServidorSaliente, sClaveSaliente,
                         SolicitanteEmail,
                         "COPIA - " + Asunto,
                         Html,
                         _ArchivoAdjunto)
                        End If
                    End If
                Next

                ' This message appears once the loop finishes, even when no row was checked.
                MsgBox("Se envio Notificación de Pago a Proveedor")


            Catch ex As Exception
                MsgBox(ex.Message.ToString())

            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' With esPreview False the document goes straight to the default printer; with True a preview
    ''' dialog is shown. The PrintPage handler draws the content.
    ''' </summary>
    Private Sub imprimir(esPreview As Boolean)
        Dim printDoc As New Drawing.Printing.PrintDocument
        printDoc = New Drawing.Printing.PrintDocument
        AddHandler printDoc.PrintPage, AddressOf print_PrintPage
        'se llama a la propiedad PrintPage
        'el evento PrintPage se realiza por cada pagina que se imprime

        If esPreview Then
            Dim vistaPr As New Windows.Forms.PrintPreviewDialog
            vistaPr.Document = printDoc
            vistaPr.Text = "Previsualizar documento"
            vistaPr.ShowDialog()
        Else
            printDoc.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws one cheque page at fixed coordinates measured from the page origin, not from the
    ''' margins. Text is taken from the cheque procedure and the amount-in-words procedure, plus the
    ''' form's cheque type and crossed options.
    ''' </summary>
    Private Sub print_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'e.MarginBounds define la propiedad de desplazamiento, una propiedad de posicion
        'e.Graphics define una linea, una imagen, un punto, etc
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim myFont As New Drawing.Font("Arial", 10, Drawing.FontStyle.Regular)
        Dim fontHeight As Single = myFont.GetHeight(e.Graphics)

        Abre_Coneccion(False)
        Dim cmd2 As New SqlClient.SqlCommand
        ' The payer name is sent with single quotes doubled, so a name such as O'Brien stays
        ' inside its SQL string literal.
        cmd2.CommandText = String.Format("exec Rpt_Impresion_contmovtocabezacheque " & Val(TxtIdMovto.Text) & "," & DGVCuentas("IdMovtoDet", DGVCuentas.CurrentCell.RowIndex).Value & ",'" & txtpagador.Text.Replace("'", "''") & "'")
        cmd2.Connection = Conn
        Dim dr2 As SqlClient.SqlDataReader
        dr2 = cmd2.ExecuteReader()

        If dr2.Read Then
            ' N0 formats with group separators and no decimals in the current culture. For
            ' example, 1234567.6 prints as **1,234,568** under an English culture.
            e.Graphics.DrawString("**" & CDbl(dr2.Item("MONTOCHEQUE")).ToString("N0") & "**", myFont, Brushes.Black, 400, 5)
            e.Graphics.DrawString(CDate(dr2.Item("FechaDoc")).ToString("dd-MM-yyyy"), myFont, Brushes.Black, 400, 35)
            e.Graphics.DrawString(CStr(dr2.Item("RAZONCHEQUE")), myFont, Brushes.Black, 80, 70)

            ' Every cheque type other than exactly "Cheque al Portador" draws a run of dashes at
            ' (500, 77).
            If Cb_formacheque.Text <> "Cheque al Portador" Then
                e.Graphics.DrawString("------------", myFont, Brushes.Black, 500, 77)
            End If
            Dim valorneto As Double
            valorneto = CDbl(dr2.Item("MONTOCHEQUE"))
            ' When crossed, draws thirteen "|  |" marks at x = 60, from y = 15 to y = 159 in steps
            ' of 12, forming a vertical double bar.
            If chkCruzado.Checked Then

                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 15)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 27)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 39)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 51)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 63)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 75)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 87)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 99)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 111)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 123)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 135)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 147)
                e.Graphics.DrawString("|  |", myFont, Brushes.Black, 60, 159)

            End If

            ' The first reader must be closed before cmd3 runs on the same connection, because a
            ' connection allows only one open reader unless multiple active result sets are
            ' enabled.
            dr2.Close()

            Dim cmd3 As New SqlClient.SqlCommand
            ' Math.Round rounds halves away from zero, as the figure does, so 1234.5 is sent as
            ' 1235 and 1235.5 as 1236. The words come from this rounded value.
            cmd3.CommandText = String.Format("exec TORVEREX_totalpalabras_Lee " & Math.Round(valorneto, MidpointRounding.AwayFromZero))
            cmd3.Connection = Conn
            Dim dr3 As SqlClient.SqlDataReader
            dr3 = cmd3.ExecuteReader()

            If dr3.Read Then
                ' Appends " Pesos.-" to the words and prints them at (80, 105).
                e.Graphics.DrawString("**" & dr3.Item("TotalPalabras") & " Pesos.-", myFont, Brushes.Black, 80, 105)
            End If
            dr3.Close()

            ' The cheque always fits on one page, so no further PrintPage calls are requested.
            e.HasMorePages = False
        End If
        ' This covers the path where no row was read. When a row was read, the reader is already
        ' closed, and closing it again has no effect.
        dr2.Close()
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Loads treasury payment lines for the current client, company and project into DGVTesoVI. If
    ''' KeyBuscar is set, it also moves to and scrolls to that IDdetPago.
    ''' </summary>
    Private Sub BuscarTesoreriaVI()

        Dim _ProyID As String = "0"

        If TxtCodProy.Text <> String.Empty Then
            ' CInt normalises the project code, so "007" is sent as "7". Non-numeric text throws
            ' here, before any connection is opened.
            _ProyID = CStr(CInt(TxtCodProy.Text))
        End If

        Abre_Coneccion(False)

        Dim ssql As String = "TORVEREX_VITesoreriaDetPago_Importar '" & VELTEVIK_Cliente.Replace("'", "''") & "','" & VELTEVIK_Empresa.Replace("'", "''") & "','" & _ProyID & "'"
        Dim da As New SqlDataAdapter(ssql, Conn)
        Dim BindingSource1 As New BindingSource()
        Dim table As New DataTable()
        ' Allows up to 500 seconds for the import procedure.
        da.SelectCommand.CommandTimeout = 500

        Try
            ' On failure the error is shown and the grid is bound to the empty table.
            da.Fill(table)
            BindingSource1.DataSource = table
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        ' The grid is bound to the table first. It is rebound to the BindingSource only when a key
        ' is given, so the found position applies to the grid.
        DGVTesoVI.DataSource = BindingSource1.DataSource
        DGVTesoVI.Refresh()

        If KeyBuscar <> "" Then
            ' Find returns -1 when the key is absent, and then the grid is not scrolled.
            Dim i As Integer = BindingSource1.Find("IDdetPago", KeyBuscar)
            BindingSource1.Position = i
            DGVTesoVI.DataSource = BindingSource1

            If i >= 0 Then
                DGVTesoVI.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks SelT on every row and highlights it light yellow; the clear button below reverses
    ''' both to unchecked and white.
    ''' </summary>
    Private Sub ButtonSelTodoTeso_Click(sender As Object, e As EventArgs) Handles ButtonSelTodoTeso.Click
        Dim i As Integer
        For i = 0 To DGVTesoVI.RowCount - 1
            DGVTesoVI.Item("SelT", i).Value = True
            DGVTesoVI.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
        Next
    End Sub
    Private Sub BorrarSeleTesorVI_Click(sender As Object, e As EventArgs) Handles BorrarSeleTesorVI.Click

        Dim i As Integer
        For i = 0 To DGVTesoVI.RowCount - 1
            DGVTesoVI.Item("SelT", i).Value = False
            DGVTesoVI.Rows(i).DefaultCellStyle.BackColor = Color.White
        Next
    End Sub



End Class
