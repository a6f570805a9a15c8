' Prints, previews and emails the treasury receipt report for a financing instalment, and fills
' the instalment payment fields on the treasury form. Both the print button and envioPDF load the
' same Crystal report, point every table at the configured database and pass the same five
' parameters. Picking a row in DGVParametros loads the instalment balance in UF.
' calculaTotalPesosCobro and the TxtTotalPesosCobro focus handler then convert between that
' balance and pesos using the rate in txtparidadcobro. Lookup dialogs communicate through the
' shared VELTEVIK_ globals: the caller sets them before ShowDialog and reads them back afterwards.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class FormVITesoreriaE2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Emails the receipt as a PDF to the contact returned by TORVEREX_VIContactosInformes_Traer
    ''' for the current client and company. No lookup or email happens while TxtIdTesoreria is empty
    ''' or zero.
    ''' </summary>
    Private Sub envioPDF()

        Dim NomContacto As String
        Dim Email As String
        ' trae correo de contacto
        If Val(TxtIdTesoreria.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = String.Format("exec TORVEREX_VIContactosInformes_Traer @Cliente,@Empresa,'VITesoreria'")
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Connection = Conn
            ' se crea un lector para gurdar los datos que nos entregue la consulta
            Dim lectorC As SqlClient.SqlDataReader
            lectorC = cmd.ExecuteReader
            ' Only the first row returned is used; a null column becomes an empty string.
            If lectorC.Read = True Then
                NomContacto = IIf(IsDBNull(lectorC.Item("NomContacto")), "", lectorC.Item("NomContacto"))
                Email = IIf(IsDBNull(lectorC.Item("Email")), "", lectorC.Item("Email"))
            End If
            lectorC.Close()
            Cierra_Coneccion()
        End If

        ' An empty address skips the whole export and send.
        If Email <> "" Then
            Dim CuentaCorreoSaliente As String
            Dim SMTPSaliente As String
            Dim ClaveSaliente As String

            Dim respuesta As String = ""
            Dim ASunto As String = ""
            Dim ELMensaje As String = ""
            Dim AdjuntoRuta As String = ""

            Dim Rpt2 As New ReportDocument
            Dim Frm2 As New FormInformes

            Dim NomRpt As String
            NomRpt = "\imp_AdmClientesFinanciamientoPagoCuotaCF.rpt"
            Try


                Rpt2.Load(VELTEVIK_RutaInformes & NomRpt)
                Rpt2.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                ' Besides the report-wide logon, each table below gets the same connection info.
                ' Its Location is rewritten to database.dbo.table so the report reads from the
                ' configured database rather than the one it was designed against.
                Rpt2.Refresh()
                Dim MyConnectionInfo As New ConnectionInfo
                Dim tables As Tables
                Dim table As Table
                Dim logOnInfo As TableLogOnInfo
                tables = Rpt2.Database.Tables

                For Each table In tables
                    MyConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                    MyConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                    MyConnectionInfo.UserID = VELTEVIK_Conn_usuario
                    MyConnectionInfo.Password = VELTEVIK_Conn_clave
                    logOnInfo = table.LogOnInfo
                    logOnInfo.ConnectionInfo = MyConnectionInfo
                    table.ApplyLogOnInfo(logOnInfo)
                    table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                Next table
                ' These parameter names must match the report's parameters; the same five are set
                ' in ButtonImprimir_Click.
                Rpt2.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                Rpt2.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                Rpt2.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
                Rpt2.SetParameterValue("@IdTesoreria", TxtIdTesoreria.Text)
                Rpt2.SetParameterValue("@NomUsuario", VELTEVIK_UsuarioNombre)

                ' The PDF goes to the temporaries folder under a name built from the trimmed ids.
                ' For example, admin 15 and treasury 42 give TESORERIA_ADM15_42.pdf.
                AdjuntoRuta = EXPORTARCRYSTAL(Rpt2, VELTEVIK_RutaTemporales & "\TESORERIA_ADM" & TxtIdAdmin.Text.Trim & "_" & TxtIdTesoreria.Text.Trim & ".pdf")
                ' An empty path means the export did not produce a file. Exit Sub inside the Try
                ' still runs the Finally block, so the cursor is reset.
                If AdjuntoRuta = "" Then
                    Exit Sub
                End If
                ' The sending account, SMTP server and password come from the stored options under
                ' these three keys.
                CuentaCorreoSaliente = Lee_Opciones("CorreoSaliente")
                SMTPSaliente = Lee_Opciones("SMTPSaliente")
                ClaveSaliente = Lee_Opciones("ClaveSaliente")

                ' se carga el mensaje
                ELMensaje = "NOTIFICACION - TESORERIA VENTA INMOBILIARIA" & "<br><br>"
                ' The message body is HTML, so line breaks are written as br tags.
                ELMensaje = ELMensaje & "Adjunto encontrará recibo de dinero correspondiente a la Empresa: " & VELTEVIK_Empresa & " Proyecto: " & VELTEVIK_Proyecto & " Nro. Admin: " & TxtNroAdmin.Text & " <br>"
                ELMensaje = ELMensaje & "Generado por: " & VELTEVIK_UsuarioNombre & " <br>"
                ELMensaje = ELMensaje & "" & "<br><br>"
                ELMensaje = ELMensaje & "Este documento ha sido generado mediante <b><a href='www.priririx.example'>E.R.P. Priririx, Constructoras e Inmobiliaria</a> </b><br>"

                ' The exported PDF path is passed as the attachment.
                Envia_Correo(CuentaCorreoSaliente, SMTPSaliente, ClaveSaliente, Email, "NOTIFICACION - TESORERIA VENTA INMOBILIARIA", ELMensaje, AdjuntoRuta)
                MsgBox("Se envió PDF tesoreria")

            Catch ex As Exception
                ' Any failure from loading, exporting or sending is shown to the user and the
                ' method ends without sending.
                MsgBox(ex.Message.ToString)
            Finally
                ' EXPORTARCRYSTAL closes the report itself and sets Rpt2 to Nothing; a report that
                ' failed before the export is released here.
                If Rpt2 IsNot Nothing Then
                    Rpt2.Close()
                    Rpt2.Dispose()
                End If
                ' Restores the cursor on both the success and the failure paths.
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub




    ''' <summary>
    ''' Builds the same report as envioPDF, with the same table relocation and parameters, but shows
    ''' it in the report viewer form as a modal dialog instead of exporting it.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim Rpt2 As New ReportDocument
        Dim Frm2 As New FormInformes

        Dim NomRpt As String
        NomRpt = "\imp_AdmClientesFinanciamientoPagoCuotaCF.rpt"

        Try
            Rpt2.Load(VELTEVIK_RutaInformes & NomRpt)
            Rpt2.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Rpt2.Refresh()
            Dim MyConnectionInfo As New ConnectionInfo
            Dim tables As Tables
            Dim table As Table
            Dim logOnInfo As TableLogOnInfo
            tables = Rpt2.Database.Tables

            For Each table In tables
                MyConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                MyConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                MyConnectionInfo.UserID = VELTEVIK_Conn_usuario
                MyConnectionInfo.Password = VELTEVIK_Conn_clave
                logOnInfo = table.LogOnInfo
                logOnInfo.ConnectionInfo = MyConnectionInfo
                table.ApplyLogOnInfo(logOnInfo)
                table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
            Next table
            Rpt2.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rpt2.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rpt2.SetParameterValue("@IdAdmin", TxtIdAdmin.Text)
            Rpt2.SetParameterValue("@IdTesoreria", TxtIdTesoreria.Text)
            Rpt2.SetParameterValue("@NomUsuario", VELTEVIK_UsuarioNombre)

            Frm2.CrystalReportViewer1.ReportSource = Rpt2
            Frm2.ShowDialog()

        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, rather than only the
            ' message.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Passes the form name through VELTEVIK_LlaveActual as the help key. The help form opens
    ''' modeless, so this form stays usable.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As New FormAAyuda
        VELTEVIK_LlaveActual = "FormVITesoreriaE2"
        formulario.Show()
    End Sub

    ''' <summary>
    ''' Opens the bank lookup in selection mode. VELTEVIK_varstr1 is cleared first so a value left
    ''' by an earlier dialog is not copied in. Whatever the dialog leaves there fills both the bank
    ''' text box and the combo.
    ''' </summary>
    Private Sub Buttonayudabancos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonayudabancos.Click
        Dim Formulario As New FormBGlosas1
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 1
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()
        txtbancodoc.Text = VELTEVIK_varstr1
        CmbBanco.SelectedText = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Same pattern as the bank lookup, for the document type. The current treasury id goes in as
    ''' the key.
    ''' </summary>
    Private Sub ButtonAyudaFichas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFichas.Click
        Dim Formulario As New FormBTipoDocCont
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdTesoreria.Text
        VELTEVIK_varstr1 = ""
        Formulario.ShowDialog()
        txttipodoc.Text = VELTEVIK_varstr1
        CmbTipoDoc.SelectedText = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Disables the instalment payment inputs. This is used while an existing payment row is
    ''' selected.
    ''' </summary>
    Private Sub desCuotas()
        txtSaldoPagar.Enabled = False
        DTPFechaCobro.Enabled = False
        txtparidadcobro.Enabled = False
        TxtTotalPesosCobro.Enabled = False
        ButtonPagoNuevo.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-enables the same five controls that desCuotas disables.
    ''' </summary>
    Private Sub habCuotas()
        txtSaldoPagar.Enabled = True
        DTPFechaCobro.Enabled = True
        txtparidadcobro.Enabled = True
        TxtTotalPesosCobro.Enabled = True
        ButtonPagoNuevo.Enabled = True
    End Sub


    ''' <summary>
    ''' Loads one financing instalment and derives its outstanding UF balance and its peso
    ''' equivalent. Nothing is read when txtIdDetFinanciamiento is "0". txtparidadcobro must already
    ''' hold the rate, because it is multiplied in at the end.
    ''' </summary>
    Private Sub Llena_DatosFinanciamiento()

        Try
            Dim cmd As New SqlClient.SqlCommand
            ' se formatea los datos de ser necesario
            If txtIdDetFinanciamiento.Text = "0" Then
            Else
                Abre_Coneccion(False)
                ' Val turns the id text into a number, so text such as "12abc" is sent as 12.
                cmd.CommandText = String.Format("exec TORVEREX_VIFinanciamientoDet_Buscar1 '" & CStr(Val(txtIdDetFinanciamiento.Text)) & "'")
                cmd.Connection = Conn
                ' se crea un lector para gurdar los datos que nos entregue la consulta
                Dim lector As SqlClient.SqlDataReader
                lector = cmd.ExecuteReader
                If lector.Read = True Then
                    txtIdDetFinanciamiento.Text = IIf(IsDBNull(lector.Item("IddetFinanciamiento")), 0, lector.Item("IddetFinanciamiento"))
                    DTPFVctoPago.Text = IIf(IsDBNull(lector.Item("FechaVcto")), 0, lector.Item("FechaVcto"))
                    totalUF.Text = IIf(IsDBNull(lector.Item("Valor")), 0, lector.Item("Valor"))
                    TxtTotalPagado.Text = IIf(IsDBNull(lector.Item("Valorpagado")), 0, lector.Item("Valorpagado"))
                    ' Amounts are reformatted to two decimals with group separators under the
                    ' current culture. Non-numeric text becomes the literal "0,00".
                    TxtTotalPagado.Text = IIf(IsNumeric(TxtTotalPagado.Text), CDbl(TxtTotalPagado.Text).ToString("N2"), "0,00")
                    TxtTotalPesosCobro.Text = 0
                    totalUF.Text = IIf(IsNumeric(totalUF.Text), CDbl(totalUF.Text).ToString("N2"), "0,00")

                    ' The balance is the instalment value minus the amount paid. For example,
                    ' 10.00 minus 4.00 shows as 6.000000.
                    txtSaldoPagar.Text = (CDbl(totalUF.Text) - CDbl(TxtTotalPagado.Text)).ToString("N6")
                    ' VELTEVIK_varnum1 takes the balance before clamping, so an overpaid instalment
                    ' leaves a negative value here while the field shows 0.
                    VELTEVIK_varnum1 = CDbl(txtSaldoPagar.Text)
                    If CDbl(txtSaldoPagar.Text) < 0 Then
                        txtSaldoPagar.Text = 0
                    End If
                    txtConcepto.Text = IIf(IsDBNull(lector.Item("NombreFinanciamiento")), "", lector.Item("NombreFinanciamiento"))
                    TxtTipoMov.Text = IIf(IsDBNull(lector.Item("TipoMov")), "", lector.Item("TipoMov"))
                    TxtFormaPago.Text = IIf(IsDBNull(lector.Item("Formapago")), "", lector.Item("Formapago"))
                    ' Val reads the rate only up to the first character it cannot parse. For
                    ' example, a balance of 6 at a rate of 100 gives 600.00.
                    TxtTotalPesosCobro.Text = CDbl(txtSaldoPagar.Text) * Val(txtparidadcobro.Text)
                    TxtTotalPesosCobro.Text = CDbl(TxtTotalPesosCobro.Text).ToString("N2")
                End If
                lector.Close()
                Cierra_Coneccion()
            End If
        Catch ex As Exception
            ' The connection is closed on failure too, so a later Abre_Coneccion starts from a
            ' closed connection.
            Cierra_Coneccion()
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting an instalment enables the payment inputs. It then loads that instalment for a new
    ''' payment line.
    ''' </summary>
    Private Sub DGVParametros_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVParametros.CellClick
        habCuotas()
        If Not IsNothing(DGVParametros.CurrentCell) Then
            If DGVParametros.CurrentCell.Selected = True Then
                TxtIdFinanciamiento.Text = DGVParametros.Item("IdFinanciamiento", DGVParametros.CurrentCell.RowIndex).Value
                txtIdDetFinanciamiento.Text = DGVParametros.Item("IdDetFinanciamiento", DGVParametros.CurrentCell.RowIndex).Value
                KeyBuscar = DGVParametros.Item("IdDetFinanciamiento", DGVParametros.CurrentCell.RowIndex).Value
                ' The rate for the current date is set before Llena_DatosFinanciamiento, which
                ' uses it to compute the peso total.
                txtparidadcobro.Text = ObtieneValorMoneda(VELTEVIK_Fecha, "UF")
                Llena_DatosFinanciamiento()
                ' Clears any payment row chosen in DGVPagos, so the fields describe a new payment
                ' rather than an edit.
                TxtIdDetTesoreria.Text = 0
                editandoDetTesoreria = False
                DTPFechaCobro.Enabled = True
                totalUF.Enabled = False
                txtSaldoPagar.Enabled = True
                TxtTotalPesosCobro.Enabled = True
                TxtNotas.Enabled = True
            End If
        End If

    End Sub

    Private Sub txtSaldoPagar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSaldoPagar.LostFocus
        calculaTotalPesosCobro()
    End Sub

    ''' <summary>
    ''' Recomputes pesos from the UF balance and rate, only when the balance is a positive number.
    ''' The peso total uses the unrounded balance; the balance is then rounded to six decimals. For
    ''' example, 6.1234567 at 100 gives 612.35, and the balance shows 6.123457.
    ''' </summary>
    Private Sub calculaTotalPesosCobro()
        Try
            If IsNumeric(txtSaldoPagar.Text) AndAlso CDbl(txtSaldoPagar.Text) > 0 Then
                TxtTotalPesosCobro.Text = CDbl(txtSaldoPagar.Text) * CDbl(txtparidadcobro.Text)
                TxtTotalPesosCobro.Text = CDbl(TxtTotalPesosCobro.Text).ToString("N2")
                txtSaldoPagar.Text = Math.Round(CDbl(txtSaldoPagar.Text), 6)
            End If
        Catch ex As Exception
            ' A non-numeric rate makes CDbl throw; the user gets a generic message and the fields
            ' keep their previous text.
            MsgBox("Error al calcular saldo.")
        End Try


    End Sub

    Private Sub DTPFechaCobro_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFechaCobro.ValueChanged
        ' Changing the collection date fetches the UF rate for that date. A zero or unparsable
        ' result falls back to the value shown in LblMontoMaxParidad.
        txtparidadcobro.Text = ObtieneValorMoneda(DTPFechaCobro.Value, "UF")
        If Val(txtparidadcobro.Text) = 0 Then
            txtparidadcobro.Text = LblMontoMaxParidad.Text
        End If

    End Sub


    ''' <summary>
    ''' Client lookup: the dialog returns the person id, rut and name through the shared globals.
    ''' </summary>
    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim formulario As New FormBPersonas
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        formulario.ShowDialog()
        TxtIdPer.Text = VELTEVIK_varnum1
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Selecting a payment row locks the instalment inputs and records that payment's id.
    ''' </summary>
    Private Sub DGVPagos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVPagos.CellClick
        desCuotas()
        editandoDetTesoreria = False
        If Not IsNothing(DGVPagos.CurrentCell) Then
            If DGVPagos.CurrentCell.Selected = True Then
                TxtIdDetTesoreria.Text = DGVPagos.Item("IdDetTesoreria", DGVPagos.CurrentCell.RowIndex).Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' After choosing an admin record, the financing id is looked up from its header. The lookup
    ''' runs only for a positive admin id; otherwise TxtIdFinanciamiento keeps its current text.
    ''' </summary>
    Private Sub ButtonAyudaAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAdmin.Click
        Dim formulario As New FormVIAdminB
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Admin"
        VELTEVIK_LlaveActual6 = 0
        formulario.ShowDialog()
        TxtIdAdmin.Text = VELTEVIK_varnum1
        TxtNroAdmin.Text = VELTEVIK_varnum2
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtIdPer.Text = VELTEVIK_varnum3
        If Val(TxtIdAdmin.Text) > 0 Then
            Dim cmd As New SqlClient.SqlCommand
            Abre_Coneccion(False)
            cmd.CommandText = String.Format("exec TORVEREX_VIFinanciamientoCab_Editar @Cliente,@Empresa,@IdAdmin")
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@IdAdmin", CStr(Val(TxtIdAdmin.Text)))
            cmd.Connection = Conn
            ' se crea un lector para gurdar los datos que nos entregue la consulta
            Dim lector As SqlClient.SqlDataReader
            lector = cmd.ExecuteReader
            If lector.Read = True Then
                TxtIdFinanciamiento.Text = IIf(IsDBNull(lector.Item("IdFinanciamiento")), 0, lector.Item("IdFinanciamiento"))
            End If
            lector.Close()
            Cierra_Coneccion()
        End If
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim formulario As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Tesoreria"
        ' The treasury id is passed in both key globals for the states dialog.
        VELTEVIK_LlaveActual2 = Val(TxtIdTesoreria.Text)

        VELTEVIK_LlaveActual3 = Val(TxtIdTesoreria.Text)
        formulario.ShowDialog()

    End Sub

    Private Sub DGVParametros_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVParametros.CellContentClick

    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim formulario As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Tesoreria"
        VELTEVIK_LlaveActual2 = Val(TxtIdTesoreria.Text)
        ' Edit and delete rights for attachments come from Valida_Usuario on module M18, actions 3
        ' and 4. They are passed to the dialog as "Si" or "No".
        formulario.MOD_EDITA = IIf(Valida_Usuario("M18", 3) = True, "Si", "No")
        formulario.MOD_ELIMINA = IIf(Valida_Usuario("M18", 4) = True, "Si", "No")
        formulario.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same calculation as leaving the balance field, on demand.
    ''' </summary>
    Private Sub BtnRecalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRecalcular.Click
        calculaTotalPesosCobro()
    End Sub


    Private Sub txtparidadcobro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtparidadcobro.LostFocus
    End Sub


    ''' <summary>
    ''' The inverse of calculaTotalPesosCobro: an edited peso total is divided by the rate to give
    ''' the UF balance. For example, 600 at 100 gives 6.000000. When the balance is not a positive
    ''' number, the peso total is reset to 0. Conversion errors are ignored and the fields stay as
    ''' they were.
    ''' </summary>
    Private Sub TxtTotalPesosCobro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalPesosCobro.LostFocus

        Try
            If IsNumeric(txtSaldoPagar.Text) AndAlso CDbl(txtSaldoPagar.Text) > 0 Then
                ' VELTEVIK_varnum1 is kept equal to the recomputed UF balance.
                VELTEVIK_varnum1 = CDbl(TxtTotalPesosCobro.Text) / CDbl(txtparidadcobro.Text)
                txtSaldoPagar.Text = CDbl(TxtTotalPesosCobro.Text) / CDbl(txtparidadcobro.Text)
                txtSaldoPagar.Text = CDbl(txtSaldoPagar.Text).ToString("N6")
            Else
                TxtTotalPesosCobro.Text = 0
            End If

        Catch ex As Exception
        End Try

    End Sub


End Class
