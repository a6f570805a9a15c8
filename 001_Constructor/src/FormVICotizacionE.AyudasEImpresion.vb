' Supports the quote form's client lookups, contact and branch pickers, combo loading,
' parameter-grid saving, simulation saving and quote printing through Crystal Reports. Entering a
' RUT drives the main path: the RUT is normalized, the person is looked up, and for a positive
' IdPer the principal branch and then the principal contact are loaded, the contact query
' depending on the branch id just filled. Picker and edit dialogs exchange values through shared
' VELTEVIK_ globals that are set before ShowDialog and read after it returns. Each query opens the
' shared Conn with Abre_Coneccion and closes it with Cierra_Coneccion once its reader is done.
Imports System.Data.SqlClient

Partial Public Class FormVICotizacionE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text, so the picker opens only once a client id is
    ''' present. The client id and name go to the dialog as keys, and afterwards the contact id,
    ''' name, both phones, email and mobile are copied from the globals.
    ''' </summary>
    Private Sub ButtonAyudaAtencion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAtencion.Click
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe seleccionar Cliente")
            Exit Sub
        End If

        Dim busq As New FormBContactos

        ' The VELTEVIK_ globals are how the picker returns its choice; they are reset first so values
        ' from an earlier search cannot show up when nothing is picked.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr5 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_AccionActual = "Seleccionar"
        busq.ShowDialog()
        TxtIdContacto.Text = VELTEVIK_varnum1
        TxtNombreContacto.Text = VELTEVIK_varstr1
        TxtTelefono.Text = VELTEVIK_varstr2
        TxtTelefono2.Text = VELTEVIK_varstr3
        txtEmail.Text = VELTEVIK_varstr4
        TxtCelular.Text = VELTEVIK_varstr5
        ' An empty name after the reset means no contact came back. Clearing here also blanks the
        ' branch fields and the description, not only the contact fields, and the contact id goes
        ' back to 0.
        If TxtNombreContacto.Text = "" Then
            MsgBox("Debe Seleccionar un Contacto")
            TxtNombreContacto.Text = ""
            TxtTelefono.Text = ""
            TxtTelefono2.Text = ""
            TxtCelular.Text = ""
            TxtDireccion.Text = ""
            TxtComuna.Text = ""
            TxtProvincia.Text = ""
            TxtDescripcion.Text = ""
            TxtIdContacto.Text = 0
            Exit Sub
        End If
    End Sub
    Private Sub ButtonModifCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModifCliente.Click
        'llamar a formeditarclientes
        Editar("Editar")

    End Sub
    ''' <summary>
    ''' Needs both RUT text and a positive IdPer. Only the "Editar" value opens the person editor;
    ''' any other Param with a valid client does nothing and shows no message.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Busq As New FormEPersonas

        If TxtRut.Text <> "" And Val(TxtIdPer.Text) > 0 Then
            If Param = "Editar" Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = TxtIdPer.Text
                VELTEVIK_LlaveActual2 = ""
                KeyBuscar = TxtIdPer.Text
                Busq.ShowDialog()
                ' Runs the RUT lookup again with Nothing arguments so the name, principal branch
                ' and principal contact reflect whatever the editor saved.
                TxtRut_LostFocus(Nothing, Nothing)
            End If

        Else
            MsgBox("Debe Seleccionar un Cliente")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Uses the same global hand-off as the contact picker: varnum1 becomes the branch id, varstr1
    ''' the branch type, and varstr3 to varstr5 the address, comuna and provincia; varstr2 is not
    ''' read. No empty-result check is made, so an empty pick writes "0" and blank text into these
    ''' fields.
    ''' </summary>
    Private Sub ButtonAyudaSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaSuc.Click

        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe seleccionar Cliente")
            Exit Sub
        End If

        Dim busq As New FormBPersonasSucursal

        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr5 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_LlaveActual2 = TxtNombre.Text
        VELTEVIK_AccionActual = "Seleccionar"
        busq.ShowDialog()
        txtIdSucursal.Text = VELTEVIK_varnum1
        TxtTipoSucursal.Text = VELTEVIK_varstr1
        TxtDireccion.Text = VELTEVIK_varstr3
        TxtComuna.Text = VELTEVIK_varstr4
        TxtProvincia.Text = VELTEVIK_varstr5
    End Sub
    ''' <summary>
    ''' Fill adds the procedure's result columns beside the pre-added Nombre column, and the combo
    ''' both shows and returns the Uso column. SqlDataAdapter.Fill opens the shared connection
    ''' itself when it is closed and restores that state afterwards, so no Abre_Coneccion call is
    ''' needed here.
    ''' </summary>
    Private Sub Llena_TipoCotizacion()

        Dim dtUso As New DataTable
        Dim da As SqlDataAdapter
        Dim strSQL As String
        dtUso.Columns.Add("Nombre", GetType(System.String))

        strSQL = "exec TORVEREX_VIFormatoUso_Buscar @Cliente,@Empresa,'Cotizacion','',''"
        da = New SqlDataAdapter(strSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.Fill(dtUso)
        ComboTipoCotizacion.DataSource = dtUso
        ComboTipoCotizacion.DisplayMember = "Uso"
        ComboTipoCotizacion.ValueMember = "Uso"

    End Sub
    ''' <summary>
    ''' Reads OtrosCostos for the current client, company and project. A null value becomes 0; when
    ''' no row matches, txtOtrosCostos keeps its previous text.
    ''' </summary>
    Private Sub Llena_OtrosCostos()
        Abre_Coneccion(False)
        Dim cmd = New SqlCommand
        Dim readerParam As SqlDataReader
        cmd.CommandText = String.Format("Select OtrosCostos FROM VIProyectoCab where  Cliente=@Cliente and Empresa=@Empresa and CodProy=@Proyecto")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Proyecto", VELTEVIK_Proyecto)
        cmd.Connection = Conn
        readerParam = cmd.ExecuteReader

        If readerParam.Read() Then
            ' IIf evaluates both branches, which is harmless here because both only read the same
            ' column; CDbl then turns the value into text using the current culture.
            txtOtrosCostos.Text = CDbl(IIf(DBNull.Value.Equals(readerParam("OtrosCostos")), 0, readerParam("OtrosCostos")))
        End If


        readerParam.Close()

        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Runs on leaving the RUT box and is also called directly from Editar. Empty text exits
    ''' without clearing the id or name. An unknown RUT sets IdPer to 0 and clears the name, and
    ''' that 0 then skips the branch and contact lookups.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        Dim readerParam As SqlDataReader
        If TxtRut.Text = "" Then Exit Sub

        'chequear el rut
        TxtRut.Text = ChequeaRut(TxtRut.Text)

        Abre_Coneccion(False)
        Dim cmd = New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
        cmd.Connection = Conn
        readerParam = cmd.ExecuteReader

        If readerParam.Read() Then
            TxtIdPer.Text = IIf(DBNull.Value.Equals(readerParam("IdPer")), "", readerParam("IdPer"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(readerParam("Nombre")), "", readerParam("Nombre"))

        Else
            MsgBox("Cliente No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""

        End If
        ' The reader and connection are closed before the follow-up lookups, because each of them
        ' opens the connection again.
        readerParam.Close()
        Cierra_Coneccion()


        ' The branch lookup must come first: Buscar_contactoprincipal sends
        ' Val(txtIdSucursal.Text) as @IdSucursal, so reversing the order would query with the
        ' previous client's branch or 0.
        If Val(TxtIdPer.Text) > 0 Then
            Buscar_direccionprincipal()
            Buscar_contactoprincipal()
        End If


    End Sub

    Private Sub DGVParametros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVParametros.DoubleClick
        Editar_Grilla()
    End Sub
    Private Sub DGVProductos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVProductos.DoubleClick
        editarProductos()
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        ' Revisar campos que necesitan numeros.
        If Not IsNumeric(TxtInteres.Text) Then TxtInteres.Text = 0
        If Not IsNumeric(TxtCuotas.Text) Then TxtCuotas.Text = 0
        If Not IsNumeric(txtMonFin.Text) Then txtMonFin.Text = 0
        If Not IsNumeric(TxtPago.Text) Then TxtPago.Text = 0

        Dim RutaInf As String = ""
        ' Lee_Opciones("ImpCotizacion") gives the report file name without path or extension.
        RutaInf = Lee_Opciones("ImpCotizacion")
        ' Builds VELTEVIK_RutaInformes & "\" & name & ".rpt", e.g. "Cotiz1" gives
        ' "<VELTEVIK_RutaInformes>\Cotiz1.rpt".
        RutaInf = "\" & RutaInf & ".rpt"

        ' The wait cursor is restored after the Try block; the Catch handles every exception, so
        ' this holds after errors too.
        Me.Cursor = Cursors.WaitCursor
        Dim myReportDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Try
            Dim my_Inf As New FormInformes
            Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim myConnInfo As New CrystalDecisions.Shared.ConnectionInfo
            Dim myTableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo

            myReportDoc.Load(VELTEVIK_RutaInformes & RutaInf)
            ' Logon is applied to the main report and to its first subreport; a report without a
            ' subreport throws on Subreports(0), and the Catch shows that exception text.
            myReportDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            myReportDoc.Subreports(0).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            ' One ConnectionInfo object is filled again and applied to each table in turn; the
            ' password is set once more after ApplyLogOnInfo.
            For Each myTable In myReportDoc.Database.Tables
                With myConnInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                myTableLogOnInfo = myTable.LogOnInfo
                myTableLogOnInfo.ConnectionInfo = myConnInfo
                myTable.ApplyLogOnInfo(myTableLogOnInfo)
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Points every table at VELTEVIK_Conn_bdatos.dbo.<table>, so the report reads the
                ' configured database and not the one stored in the .rpt file.
                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
            Next

            ' Repeats the same logon and location mapping for the tables of the first subreport.
            For Each myTable In myReportDoc.Subreports(0).Database.Tables
                With myConnInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                myTableLogOnInfo = myTable.LogOnInfo
                myTableLogOnInfo.ConnectionInfo = myConnInfo
                myTable.ApplyLogOnInfo(myTableLogOnInfo)
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
            Next
            ' The quote id and fixed source labels select the data. Uso and estado go as empty
            ' strings, and Tipo is fixed to "Grilla".
            myReportDoc.SetParameterValue("@IdCot", TxtIdCot.Text)
            myReportDoc.SetParameterValue("@IdTipodesde", "Cotizacion")
            myReportDoc.SetParameterValue("@IdTipodesdeProd", "Proyecto")

            myReportDoc.SetParameterValue("@uso", "")
            myReportDoc.SetParameterValue("@estado", "")
            myReportDoc.SetParameterValue("@Tipo", "Grilla")

            ' The financing fields go as text, already forced to "0" above when not numeric.
            myReportDoc.SetParameterValue("@Tasa", TxtInteres.Text)
            myReportDoc.SetParameterValue("@Cuotas", TxtCuotas.Text)
            myReportDoc.SetParameterValue("@Monto", txtMonFin.Text)
            myReportDoc.SetParameterValue("@ValCuota", TxtPago.Text)
            ' Only the exact text "0" counts as no financing. For example, txtMonFin "abc" is
            ' reset to "0" above and @otrosCostos becomes 0, while "0.0" would pass the
            ' other-costs text.
            If txtMonFin.Text = "0" Then
                myReportDoc.SetParameterValue("@otrosCostos", 0)
            Else
                myReportDoc.SetParameterValue("@otrosCostos", txtOtrosCostos.Text)

            End If

            my_Inf.CrystalReportViewer1.ReportSource = myReportDoc
            my_Inf.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
            ' afterwards, and also when loading or logon failed.
            myReportDoc.Close()
            myReportDoc.Dispose()
        End Try

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Llena_formato()

    End Sub
    ''' <summary>
    ''' Loads the users of the current client, shows and returns their Nombre, and preselects the
    ''' logged-in user's display name.
    ''' </summary>
    Private Sub Llena_comboResponsable()

        Dim dtUso As New DataTable
        Dim da As SqlDataAdapter
        Dim strSQL As String
        dtUso.Columns.Add("Nombre", GetType(System.String))

        strSQL = "exec TORVEREX_admin_usuarios_Buscar @Cliente,'',''"
        da = New SqlDataAdapter(strSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.Fill(dtUso)
        ComboResponsable.DataSource = dtUso
        ComboResponsable.DisplayMember = "Nombre"
        ComboResponsable.ValueMember = "Nombre"
        ComboResponsable.SelectedValue = VELTEVIK_UsuarioNombre

        Dim foundRows() As DataRow
        ' Single quotes in the login are doubled so the DataTable.Select filter stays a valid
        ' string literal.
        foundRows = dtUso.Select("Usuario='" & Replace(VELTEVIK_Usuario, "'", "''") & "'")
        ' Display the results.
        Dim i As Integer
        ' With no match GetUpperBound(0) is -1, so the loop does not run and TxtEmailVendedor
        ' keeps its text; with several matches the last row's Email wins.
        For i = 0 To foundRows.GetUpperBound(0)
            TxtEmailVendedor.Text = foundRows(i)("Email")
        Next i

    End Sub

    Private Sub ComboTipoCotizacion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoCotizacion.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clears the branch fields first so nothing from a previous client is left. When no principal
    ''' branch exists the id is set to 0, which the contact lookup then reads as branch 0.
    ''' </summary>
    Private Sub Buscar_direccionprincipal()
        Dim readerParam As SqlDataReader
        TxtTipoSucursal.Clear()
        txtIdSucursal.Clear()
        TxtDireccion.Clear()
        TxtComuna.Clear()
        TxtProvincia.Clear()


        Abre_Coneccion(False)
        Dim cmd = New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mpersucursalesprincipal_Buscar @Cliente,@Empresa,@IdPer")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdPer", TxtIdPer.Text)
        cmd.Connection = Conn
        readerParam = cmd.ExecuteReader

        If readerParam.Read() Then

            TxtTipoSucursal.Text = IIf(DBNull.Value.Equals(readerParam("TipoSucursal")), "", readerParam("TipoSucursal"))
            txtIdSucursal.Text = IIf(DBNull.Value.Equals(readerParam("Sucursal")), "", readerParam("Sucursal"))
            TxtDireccion.Text = IIf(DBNull.Value.Equals(readerParam("Direccion")), "", readerParam("Direccion"))
            TxtComuna.Text = IIf(DBNull.Value.Equals(readerParam("Comuna")), "", readerParam("Comuna"))
            TxtProvincia.Text = IIf(DBNull.Value.Equals(readerParam("Provincia")), "", readerParam("Provincia"))

        Else
            TxtTipoSucursal.Text = ""
            txtIdSucursal.Text = 0
            TxtDireccion.Text = ""
            TxtComuna.Text = ""
            TxtProvincia.Text = ""
        End If

        readerParam.Close()
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Clears the contact fields and then loads the principal contact for the client and the branch
    ''' in txtIdSucursal; empty branch text is sent as 0 by Val. When no row comes back, the contact
    ''' id is set to 0 and the rest to blank.
    ''' </summary>
    Private Sub Buscar_contactoprincipal()

        Dim readerParam As SqlDataReader
        TxtIdContacto.Clear()
        TxtNombreContacto.Clear()
        TxtTelefono.Clear()
        TxtTelefono2.Clear()
        txtEmail.Clear()
        TxtCelular.Clear()


        Abre_Coneccion(False)
        Dim cmd = New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mpercontactos_Buscarprincipal @Cliente,@Empresa,@IdPer,@IdSucursal")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdPer", TxtIdPer.Text)
        cmd.Parameters.AddWithValue("@IdSucursal", Val(txtIdSucursal.Text))
        cmd.Connection = Conn
        readerParam = cmd.ExecuteReader

        If readerParam.Read() Then

            TxtIdContacto.Text = IIf(DBNull.Value.Equals(readerParam("IdContacto")), "", readerParam("IdContacto"))
            TxtNombreContacto.Text = IIf(DBNull.Value.Equals(readerParam("Contacto")), "", readerParam("Contacto"))
            TxtTelefono.Text = IIf(DBNull.Value.Equals(readerParam("Telefono")), "", readerParam("Telefono"))
            TxtTelefono2.Text = IIf(DBNull.Value.Equals(readerParam("Telefono2")), "", readerParam("Telefono2"))
            txtEmail.Text = IIf(DBNull.Value.Equals(readerParam("EMail")), "", readerParam("EMail"))
            TxtCelular.Text = IIf(DBNull.Value.Equals(readerParam("Celular")), "", readerParam("Celular"))

        Else
            TxtIdContacto.Text = 0
            TxtNombreContacto.Text = ""
            TxtTelefono.Text = ""
            TxtTelefono2.Text = ""
            txtEmail.Text = ""
            TxtCelular.Text = ""
        End If


        readerParam.Close()

        Cierra_Coneccion()
    End Sub


    Private Sub DGVparametros_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVParametros.CellValueChanged

        ' Reacts only to changes in column 4, and only while a current cell exists and is
        ' selected.
        If e.ColumnIndex = 4 Then


            If Not IsNothing(DGVParametros.CurrentCell) Then
                If DGVParametros.CurrentCell.Selected = True Then
                    Dim tipoDato As String = DGVParametros.Item("TipoDato", DGVParametros.CurrentCell.RowIndex).Value.ToString
                    Dim valorCelda As String = DGVParametros.Item("Valor", DGVParametros.CurrentCell.RowIndex).Value.ToString

                    ' aRemVarFormato(0) marks numeric parameters and aRemVarFormato(1) date
                    ' parameters; blank values skip both checks. An invalid value shows a message
                    ' and returns before saving, leaving the typed text in the grid.
                    If tipoDato = aRemVarFormato(0) And valorCelda.Trim <> "" Then
                        If Not IsNumeric(valorCelda) Then
                            MsgBox("Valor Numerico Invalido")
                            Exit Sub
                        End If
                    ElseIf tipoDato = aRemVarFormato(1) And valorCelda.Trim <> "" Then
                        If Not IsDate(valorCelda) Then
                            MsgBox("Fecha Invalida")
                            Exit Sub
                        End If
                    End If

                    Try
                        Abre_Coneccion(False)
                        Dim cmd As New SqlCommand("TORVEREX_VIParametrosRecibe_Grabar", Conn)

                        cmd.CommandType = CommandType.StoredProcedure
                        Dim prmIdContDet As New SqlParameter("@IdContDet", SqlDbType.BigInt)
                        ' Val turns a non-numeric IdContdet into 0 rather than throwing.
                        prmIdContDet.Value = Val(DGVParametros.Item("IdContdet", DGVParametros.CurrentCell.RowIndex).Value.ToString)
                        cmd.Parameters.Add(prmIdContDet)

                        ' The value is sent as text, declared up to 300 characters, whatever the
                        ' parameter's data type.
                        Dim prmValor As New SqlParameter("@Valor", SqlDbType.VarChar, 300)
                        prmValor.Value = DGVParametros.Item("Valor", DGVParametros.CurrentCell.RowIndex).Value.ToString
                        cmd.Parameters.Add(prmValor)

                        Dim readerParam As SqlDataReader = cmd.ExecuteReader
                        ' The connection is closed in both the success and the error path.
                        Cierra_Coneccion()
                    Catch ex As Exception
                        Cierra_Coneccion()
                        MsgBox(ex.ToString)
                    End Try
                    ' Reloads the grid after the save attempt, including when the save failed.
                    BuscarGrillaDatos()
                End If
            End If
        End If
    End Sub

    Private Sub ButtonSimuladorDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSimuladorDiv.Click
        ' "0" in TxtIdCot means the quote has not been saved, and a simulation needs a saved quote
        ' id.
        If TxtIdCot.Text <> "0" Then
            If Not IsNumeric(txtMonFin.Text) Then
                MessageBox.Show("Ingrese monto valido")
                Exit Sub
            End If

            ' OrElse matters here: the comparison with 0 converts the text to a number, so it must
            ' run only after IsNumeric has passed, or text such as "abc" would throw.
            If Not IsNumeric(TxtInteres.Text) OrElse TxtInteres.Text = 0 Then
                MessageBox.Show("Ingrese interes valido")
                Exit Sub
            End If
            Grabar_Simulacion()

        Else
            MessageBox.Show("Debe grabar cotización para simular dividendo.")
        End If

    End Sub

    ''' <summary>
    ''' Saves the quote id, sim_valPres as the financed amount, the number of installments, the
    ''' payment and the rate for the simulation.
    ''' </summary>
    Private Sub GrabaSimulacion()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_VICotizSimulacion_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prmIdCot As New SqlParameter("@IdCot", SqlDbType.BigInt)
            ' Convert.ToInt32 throws on text such as "12.5" or blank; the Catch closes the
            ' connection and shows the message, so nothing is saved.
            prmIdCot.Value = Convert.ToInt32(TxtIdCot.Text)
            cmd.Parameters.Add(prmIdCot)

            Dim prmSimuMntFinanciar As New SqlParameter("@SimuMntfinanciar", SqlDbType.Money)
            prmSimuMntFinanciar.Value = sim_valPres
            cmd.Parameters.Add(prmSimuMntFinanciar)

            Dim prmSimuNroCuotas As New SqlParameter("@SimuNroCuotas", SqlDbType.BigInt)
            prmSimuNroCuotas.Value = Convert.ToInt32(TxtCuotas.Text)
            cmd.Parameters.Add(prmSimuNroCuotas)

            Dim prmSimuPago As New SqlParameter("@SimuPago", SqlDbType.Money)
            ' CDbl and Convert.ToDecimal parse the payment and rate with the current culture's
            ' decimal separator.
            prmSimuPago.Value = CDbl(TxtPago.Text)
            cmd.Parameters.Add(prmSimuPago)

            Dim prmSimuTasa As New SqlParameter("@SimuTasa", SqlDbType.Decimal)
            prmSimuTasa.Value = Convert.ToDecimal(TxtInteres.Text)
            cmd.Parameters.Add(prmSimuTasa)

            Dim rd As SqlDataReader = cmd.ExecuteReader
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
