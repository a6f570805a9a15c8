' Handles the employee file form's events: printing the loans report, keeping paired fields in
' step, filling combo boxes from the database or a web service, and starting the vacation,
' service-year and severance calculations. Most database steps run between Abre_Coneccion or
' Abre_Coneccion_ADM and Cierra_Coneccion, use the shared Conn in between, and close it on both
' the success and error paths. The exchanges with FormBGlosas and FormERemFichaHistorico go
' through shared VELTEVIK_ globals that are set before ShowDialog and read after it returns. With
' Option Compare Text, the = comparisons of strings in this file ignore case, so "si" matches "Si"
' and "t1" matches "T1".
Option Compare Text

Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Imports Infragistics.Win.UltraWinEditors
Imports Constructor.ModuloConstructor

Partial Public Class FormERemFicha
    Inherits Form

#Region "Prestamos"
    ''' <summary>
    ''' Prints the loans report for the loan row that holds the current grid cell. With an empty
    ''' grid it only shows a message. Any error while loading, logging on or setting parameters is
    ''' shown in a message box, and the report and viewer form are still released.
    ''' </summary>
    Private Sub ImprimirPrestamos()
        If Me.DGVPrestamos.RowCount > 0 Then
            ' Both objects are created before the Try so that the Finally block can dispose them
            ' whether the report opened or failed.
            Dim CRC2 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim frminf As New FormInformes 'Formulario que muestra el informe
            Try
                '   String Conexion
                CRC2.Load(VELTEVIK_RutaInformes + "\Inf_RemPrestamos.rpt")
                ' Credentials are set for the whole report here. The loop then applies the same
                ' server, database, user and password to each table's own logon info, because each
                ' table carries its own connection settings.
                CRC2.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                Dim CI2 As New CrystalDecisions.Shared.ConnectionInfo
                Dim tabla2 As CrystalDecisions.CrystalReports.Engine.Table
                Dim TLI2 As CrystalDecisions.Shared.TableLogOnInfo
                ' One connection-info object is filled with the same values on every pass and
                ' applied to each table in turn.
                For Each tabla2 In CRC2.Database.Tables
                    CI2.ServerName = VELTEVIK_Conn_ftp
                    CI2.DatabaseName = VELTEVIK_Conn_bdatos
                    CI2.UserID = VELTEVIK_Conn_usuario
                    CI2.Password = VELTEVIK_Conn_clave
                    TLI2 = tabla2.LogOnInfo
                    TLI2.ConnectionInfo = CI2
                    tabla2.ApplyLogOnInfo(TLI2)
                    tabla2.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    ' Qualifies each table as database.dbo.table so it reads from VELTEVIK_Conn_bdatos,
                    ' whatever database the report was designed against.
                    tabla2.Location = VELTEVIK_Conn_bdatos + ".dbo." + tabla2.Name
                Next
                'Envia parametros
                CRC2.SetParameterValue("@cliente", VELTEVIK_Cliente)
                CRC2.SetParameterValue("@empresa", VELTEVIK_Empresa)
                CRC2.SetParameterValue("@Nficha", TxtNficha.Text)
                CRC2.SetParameterValue("@CResultado", TxtCresultado.Text)
                ' The detail comes from column "Detalle1" of the current cell's row, so the
                ' printed loan is the selected one and not the first row.
                CRC2.SetParameterValue("@Detalle", DGVPrestamos.Item("Detalle1", DGVPrestamos.CurrentCell.RowIndex).Value)
                CRC2.SetParameterValue("@idficha", Xidficha)
                'carga report
                frminf.CrystalReportViewer1.ReportSource = CRC2
                ' ShowDialog blocks until the viewer is closed, so the Finally block releases the
                ' report only after the user is done with it.
                frminf.ShowDialog()
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                frminf.Dispose()
                CRC2.Close()
                CRC2.Dispose()
            End Try
        Else
            MsgBox("Deben existir registros para poder Imprimir.")
        End If
    End Sub

    Private Sub ButtonPrestamoImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrestamoImprimir.Click
        Call ImprimirPrestamos()
    End Sub
#End Region
#Region " Datos generales"


    Private Sub Label151_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label151.Click

    End Sub

    Private Sub txtDiasVacHabf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiasVacHabf.LostFocus
        Call Calcula_DiasVacaciones()
    End Sub

    ''' <summary>
    ''' TxtdiasOEmp and TxtdiasOEmpF mirror each other. Leaving either one copies its text to the
    ''' other and then runs the same four calculations in the same order, so both entry points give
    ''' the same totals.
    ''' </summary>
    Private Sub TxtdiasOEmpF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtdiasOEmpF.LostFocus
        TxtdiasOEmp.Text = TxtdiasOEmpF.Text
        SumaVacaciones()
        CalculoDiasVacaciones()
        calcula_Vacaciones()
        CalcularSaldoVacaciones()

    End Sub

    ''' <summary>
    ''' This handler is wired to TxtdiasOEmp, not to a year field. It is the reverse copy of
    ''' TxtdiasOEmpF_LostFocus.
    ''' </summary>
    Private Sub TxtAnoOEmp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtdiasOEmp.LostFocus
        TxtdiasOEmpF.Text = TxtdiasOEmp.Text
        SumaVacaciones()
        CalculoDiasVacaciones()
        calcula_Vacaciones()
        CalcularSaldoVacaciones()
    End Sub


#End Region
    ''' <summary>
    ''' Asks Rem_IdFicha1 for the next file number for the client, company and the value in
    ''' VELTEVIK_varstr10. The number is the first column joined to the second, and the correlative
    ''' is the second column alone. For example, a row ("A", 15) gives "A15" and "15". When no row
    ''' comes back, both fields keep their text.
    ''' </summary>
    Private Sub SetNumFicha()
        Try
            Call Abre_Coneccion(False)
            Dim DR As SqlDataReader
            Dim cmd As New SqlClient.SqlCommand("Rem_IdFicha1", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@cargo", VELTEVIK_varstr10).SqlDbType = SqlDbType.VarChar
            DR = cmd.ExecuteReader()
            If DR.Read Then
                TxtNficha.Text = DR(0) & DR(1)
                txtNroCorrelativo.Text = DR(1)
            End If
            Call Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
            Call Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Loads a picture chosen by the user into the employee photo box. If the dialog is cancelled,
    ''' the image stays the same, but the stretch mode is still applied.
    ''' </summary>
    Private Sub btnCargarImagen_Click(sender As Object, e As EventArgs) Handles btnCargarImagen.Click
        Dim openFileDialog As OpenFileDialog = New OpenFileDialog()
        openFileDialog.Title = "Seleccione imagen"
        openFileDialog.Filter = "(*.jpg;*.bmp;*.jpeg;*.png)|*.JPG;*.BMP;*.JPEG;*.PNG"
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' The old image is kept so that it can be released after the new one is shown.
            Dim anterior As Image = PboxFotoEmpleado.Image
            Using bmp As New Bitmap(openFileDialog.FileName)
                ' The picture is copied into a new Bitmap so that the file-backed bitmap can be
                ' disposed by Using. That frees the image file, which GDI+ keeps locked while a
                ' bitmap made from it is alive.
                PboxFotoEmpleado.Image = New Bitmap(bmp)
            End Using
            ' A save without a photo shows the box's InitialImage, which stays in use: it is not disposed.
            If anterior IsNot Nothing AndAlso anterior IsNot PboxFotoEmpleado.InitialImage Then anterior.Dispose()
        End If
        PboxFotoEmpleado.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub
    ''' <summary>
    ''' Checks whether the RUT has earlier files. If the first column of the result is True and the
    ''' user answers Yes, it opens the history form. When that form returns OK, the chosen file is
    ''' loaded into this form. A No answer, a cancel or a False result changes nothing.
    ''' </summary>
    Private Sub verificaExistenciaFichas()
        Try
            Call Abre_Coneccion(False)
            Dim DR As SqlDataReader
            Dim CMD As New SqlClient.SqlCommand("Torverex_RemFicha_BuscaAnteriores", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Rut", TxtRut.Text).SqlDbType = SqlDbType.VarChar
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
            DR = CMD.ExecuteReader()
            If DR.Read Then
                If DR(0) = True Then
                    Dim respuesta As DialogResult
                    respuesta = MsgBox("Rut con fichas anteriores. Desea importar y/o consultar causales de finiquito", MsgBoxStyle.YesNo)
                    If respuesta = DialogResult.Yes Then
                        Dim vConsulta As New FormERemFichaHistorico(TxtRut.Text)
                        Dim R As DialogResult
                        R = vConsulta.ShowDialog()
                        If R = Windows.Forms.DialogResult.OK Then
                            ' Xidficha is taken from the key left in VELTEVIK_LlaveActual after the
                            ' history form returns OK. It is set before Llena_Campos runs.
                            Xidficha = VELTEVIK_LlaveActual
                            Llena_Campos()
                            TxtCresultado.Text = VELTEVIK_CResultado
                            ' The period comes from VELTEVIK_Fecha: a date in March sets
                            ' ComboMes.Text to "3", and the year goes to TxtAno.
                            TxtAno.Text = Year(VELTEVIK_Fecha)
                            ComboMes.Text = Month(VELTEVIK_Fecha)
                            chequeacrobra()
                            ' The number and RUT are locked so that the loaded file keeps the
                            ' identity it was imported with.
                            TxtNficha.Enabled = False
                            TxtRut.Enabled = False
                        End If
                    End If
                End If
            End If
            Call Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message)
            Call Cierra_Coneccion()
        End Try
    End Sub


    ''' <summary>
    ''' Runs on every exit from the RUT box, so the check and its prompt repeat each time the field
    ''' loses focus.
    ''' </summary>
    Private Sub TxtRut_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRut.Leave
        verificaExistenciaFichas()
    End Sub

    Private Sub ComboNacionalidad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
                    ComboNacionalidad.SelectedIndexChanged

        ' Only "Extranjero", in any case, unlocks the country box. Any other choice locks the box
        ' and clears it, so no old country stays behind.
        If ComboNacionalidad.SelectedItem.ToString = "Extranjero" Then
            txtPais.ReadOnly = False
        Else
            txtPais.ReadOnly = True
            txtPais.Text = ""
        End If

    End Sub

    Private Sub DTPFecha1Cot_LostFocus(sender As Object, e As EventArgs) Handles DTPFecha1Cot.LostFocus
        ' A first contribution date on or after VELTEVIK_Fecha counts as 0 years.
        If Me.DTPFecha1Cot.Value < VELTEVIK_Fecha Then
            calculoAnosServ("1cotizacion")
        Else
            Me.txtAnos1Cot.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The start date is first copied to DTPFecha1Cont, which
    ''' ComboDerechoIndem_SelectedIndexChanged later uses as the start of the severance years.
    ''' </summary>
    Private Sub DTPFInicioContra_LostFocus(sender As Object, e As EventArgs) Handles DTPFInicioContra.LostFocus
        DTPFecha1Cont.Value = Me.DTPFInicioContra.Value
        If Me.DTPFInicioContra.Value < VELTEVIK_Fecha Then
            calculoAnosServ("servicio")
        Else
            ' A start date on or after VELTEVIK_Fecha counts as 0 years of service.
            Me.TxtAnosServ.Text = 0
        End If
    End Sub

    Private Sub ButtonAyudaEstadoCivil_Click(sender As Object, e As EventArgs) Handles ButtonAyudaEstadoCivil.Click
        Dim frm As New FormBGlosas

        VELTEVIK_varstr1 = ""
        ' The request goes to FormBGlosas through shared globals, and the choice comes back in
        ' VELTEVIK_varstr1. Clearing VELTEVIK_varstr1 first means the text box gets only what this dialog
        ' leaves there.
        VELTEVIK_LlaveActual = 60
        VELTEVIK_AccionActual = "Seleccionar" 'Accion solo para seleccionar, no abrir formulario al llamar a BGlosas

        frm.ShowDialog()
        TxtEstadoCivil.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaFormaPago_Click(sender As Object, e As EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim frm As New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 61
        VELTEVIK_AccionActual = "Seleccionar" 'Accion solo para seleccionar, no abrir formulario al llamar a BGlosas

        frm.ShowDialog()
        ' VELTEVIK_varstr1 was cleared before the dialog opened. If the dialog leaves it
        ' unchanged, the payment method field ends up empty.
        txtFormaPago.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ComboTipoPlazoContrato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        ComboTipoPlazoContrato.SelectedIndexChanged

        ' The fixed-term type combo is shown only for "Plazo Fijo", in any case, and is hidden for
        ' every other contract type.
        If (ComboTipoPlazoContrato.Text = "Plazo Fijo") Then
            ComboTipoPlazoFijo.Visible = True
        Else
            ComboTipoPlazoFijo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the nationality list with the country names from MPais. With no Catch, a query
    ''' error goes to the caller after the connection is closed. An empty result leaves the current
    ''' items in place.
    ''' </summary>
    Private Sub CargarComboPaises()
        Dim InsertCmd As New SqlCommand
        Dim tabla As New DataTable
        Call Abre_Coneccion_ADM() 'BD Admimistrativa
        Try
            InsertCmd.CommandText = "select NombrePais from MPais"
            InsertCmd.Connection = Conn
            InsertCmd.CommandType = CommandType.Text
            Dim adapter As New SqlDataAdapter(InsertCmd)
            adapter.Fill(tabla)
        Finally
            Call Cierra_Coneccion()
        End Try
        If tabla.Rows.Count > 0 Then
            ComboNacionalidad.Items.Clear()
            For Each fila As DataRow In tabla.Rows
                ComboNacionalidad.Items.Add(fila(0))
            Next
            ' Selecting index 0 raises SelectedIndexChanged. That runs
            ' ComboNacionalidad_SelectedIndexChanged, which locks and clears txtPais unless the
            ' first name is "Extranjero".
            ComboNacionalidad.SelectedIndex = 0
        End If
    End Sub

    Private Sub BuscarNacionalidad()
        ' String.Contains is case-sensitive and ignores Option Compare Text. VELTEVIK_Pais "Peru" gives
        ' "Per", which matches "Peruano", but "PERU" gives "PER" and adds nothing. VELTEVIK_Pais must
        ' have at least 3 characters. The first match in this order wins, and no match adds
        ' nothing.
        If VELTEVIK_Nacionalidad.Chileno.ToString.Contains(VELTEVIK_Pais.Substring(0, 3)) Then
            ' Each branch only appends the enum name and does not select it. Calling the method
            ' twice adds the same entry twice.
            ComboNacionalidad.Items.Add(VELTEVIK_Nacionalidad.Chileno.ToString)
        ElseIf (VELTEVIK_Nacionalidad.Guatemalteco.ToString.Contains(VELTEVIK_Pais.Substring(0, 3))) Then
            ComboNacionalidad.Items.Add(VELTEVIK_Nacionalidad.Guatemalteco.ToString)
        ElseIf (VELTEVIK_Nacionalidad.Mexicano.ToString.Contains(VELTEVIK_Pais.Substring(0, 3))) Then
            ComboNacionalidad.Items.Add(VELTEVIK_Nacionalidad.Mexicano.ToString)
        ElseIf (VELTEVIK_Nacionalidad.Panameño.ToString.Contains(VELTEVIK_Pais.Substring(0, 3))) Then
            ComboNacionalidad.Items.Add(VELTEVIK_Nacionalidad.Panameño.ToString)
        ElseIf (VELTEVIK_Nacionalidad.Peruano.ToString.Contains(VELTEVIK_Pais.Substring(0, 3))) Then
            ComboNacionalidad.Items.Add(VELTEVIK_Nacionalidad.Peruano.ToString)
        End If

    End Sub

    Private Sub ComboTipoPlazoFijo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        ComboTipoPlazoFijo.SelectedIndexChanged

        ' The contract type is checked again on every change of the fixed-term type, including
        ' changes made from code.
        ValidarTipoContrato()


    End Sub

    ''' <summary>
    ''' A single stored-procedure call returns catalog rows for many categories. Each row is sent to
    ''' the combo whose code matches its categoria value, and codes with no match are dropped.
    ''' </summary>
    Public Sub llenaComboBoxGeneralVarios()
        Dim sCategoria As String
        Try
            sCategoria = "REMUFICHA"
            Call Abre_Coneccion_ADM()
            Dim SQL As String = "exec TORVEREX_Catalogos_masivo @Categoria,@Pais"
            Dim cmd As New SqlCommand(SQL, Conn)
            cmd.Parameters.AddWithValue("@Categoria", sCategoria).SqlDbType = SqlDbType.VarChar
            ' A Nothing country is sent as an empty string so that the parameter always has a
            ' value.
            cmd.Parameters.AddWithValue("@Pais", If(VELTEVIK_Pais, "")).SqlDbType = SqlDbType.VarChar
            Dim DR As SqlDataReader = cmd.ExecuteReader()
            ' Only the activity combo is cleared first. The other combos are added to, so a second
            ' call repeats their entries.
            cboTipoActividad.Items.Clear()
            While DR.Read()
                ' Every row is tested against every code. Codes compare without regard to case, so
                ' "t1" also goes to cboTipoActividad.
                If DR("categoria") = "T1" Then cboTipoActividad.Items.Add(DR("descripcion"))
                If DR("categoria") = "T3" Then cboTipoDocIdentidad.Items.Add(DR("descripcion"))
                If DR("categoria") = "T4" Then cboNacionalidad.Items.Add(DR("descripcion"))
                If DR("categoria") = "T5" Then cboVia.Items.Add(DR("descripcion"))
                If DR("categoria") = "T6" Then cboZona.Items.Add(DR("descripcion"))
                If DR("categoria") = "T8" Then cboTipoTrabajador.Items.Add(DR("descripcion"))
                If DR("categoria") = "T9" Then cboSituacionEducativa.Items.Add(DR("descripcion"))
                If DR("categoria") = "T10" Then cboOcupacion.Items.Add(DR("descripcion"))
                If DR("categoria") = "T11" Then cboRegimenPensionario.Items.Add(DR("descripcion"))
                If DR("categoria") = "T12" Then cboTipoContrato.Items.Add(DR("descripcion"))
                If DR("categoria") = "T13" Then cboPeriodicidad.Items.Add(DR("descripcion"))
                If DR("categoria") = "T14" Then cboEntidadesPrestadoras.Items.Add(DR("descripcion"))
                If DR("categoria") = "T15" Then cboSituacionTrabajador.Items.Add(DR("descripcion"))
                If DR("categoria") = "T16" Then cboTipoPago.Items.Add(DR("descripcion"))
                If DR("categoria") = "T17" Then cboMotivoFinContrato.Items.Add(DR("descripcion"))
                If DR("categoria") = "T18" Then cboTipoModalidad.Items.Add(DR("descripcion"))
                If DR("categoria") = "T24" Then cboCategoriaOcupacional.Items.Add(DR("descripcion"))
                If DR("categoria") = "T25" Then cboConvenios.Items.Add(DR("descripcion"))
                If DR("categoria") = "T26" Then cboPaisEmisorDoc.Items.Add(DR("descripcion"))
                If DR("categoria") = "T28" Then cboUbigeoTR.Items.Add(DR("descripcion"))
                If DR("categoria") = "T29" Then cboCodigoLDN.Items.Add(DR("descripcion"))
                If DR("categoria") = "T30" Then cboOcupacionAplicable.Items.Add(DR("descripcion"))
                If DR("categoria") = "T31" Then cboPliegoPresupuestal.Items.Add(DR("descripcion"))
                If DR("categoria") = "T32" Then cboRegimenSalud.Items.Add(DR("descripcion"))
                If DR("categoria") = "T33" Then cboRegimenLaboral.Items.Add(DR("descripcion"))
                If DR("categoria") = "T34" Then cboCentrosEducativos.Items.Add(DR("descripcion"))
                If DR("categoria") = "T35" Then cboSituacionEspecial.Items.Add(DR("descripcion"))
                If DR("categoria") = "T36" Then cboEntidadBancaria.Items.Add(DR("descripcion"))

                'Nuevos Combos
                If DR("categoria") = "T19" Then cboVinculoFamiliar.Items.Add(DR("descripcion"))
                If DR("categoria") = "T20" Then cboMotivoBaja.Items.Add(DR("descripcion"))
                If DR("categoria") = "T27" Then cboTipoDocVinculoFam.Items.Add(DR("descripcion"))
                If DR("categoria") = "T21" Then cboTipoSuspensionLaboral.Items.Add(DR("descripcion"))
                If DR("categoria") = "T22" Then cboIngresoTributoDescuento.Items.Add(DR("descripcion"))
                If DR("categoria") = "T23" Then cboTipoComprobantePago.Items.Add(DR("descripcion"))
            End While
            DR.Close()
            Call Cierra_Coneccion()
        Catch ex As Exception
            ' Err.Description holds the message of the exception just caught.
            MsgBox(Err.Description)
            Call Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Any exception from calcula_Indem is shown in a message box instead of ending the event.
    ''' </summary>
    Private Sub btnCalcularIndeminizaciòn_Click(sender As Object, e As EventArgs) Handles btnCalcularIndeminizaciòn.Click

        Try
            calcula_Indem()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Counts the holidays between DTPFechaFin and that date moved forward by the pending vacation
    ''' days. For example, 15 days granted and 5 taken moves the window end 10 days past the end
    ''' date.
    ''' </summary>
    Private Function calcula_feriados() As Integer
        Dim DR As SqlDataReader

        Dim cantidadferiados As Integer = 0
        ' The date goes through its short-date text so that the time of day is dropped and only
        ' the calendar day is moved.
        Dim fechafin As Date = DTPFechaFin.Value.ToShortDateString
        Dim diasvacaciones As Integer
        ' Val turns blank or non-numeric text into 0. With both fields empty the window has no
        ' length, and if more days were taken than granted, the window ends before it starts.
        diasvacaciones = (Val(txtDiasVacHabf.Text) - Val(txt_vactomada.Text))
        fechafin = fechafin.AddDays(diasvacaciones)


        Try
            Call Abre_Coneccion(False)
            Dim cmd As New SqlCommand
            cmd.CommandText = "sp_CantFeriado_mes_anio @FechaIni,@FechaFin,@Cliente,@Empresa"
            ' Both dates are sent as text built with CStr, so their format follows the current
            ' culture. The start keeps the picker's full value, including the time.
            cmd.Parameters.AddWithValue("@FechaIni", CStr(DTPFechaFin.Value)).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@FechaFin", CStr(fechafin)).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, "")).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, "")).SqlDbType = SqlDbType.VarChar
            cmd.Connection = Conn
            DR = cmd.ExecuteReader()
            If DR.Read Then
                cantidadferiados = DR("cantidadferiados")
            End If
            If DR.IsClosed = False Then
                DR.Close()
            End If
        Finally
            Call Cierra_Coneccion()
        End Try
        ' Returns 0 when the procedure gives no row. Failures are passed on to the caller.
        Return cantidadferiados
    End Function

    Private Sub btnCacularVacaciones_Click(sender As Object, e As EventArgs) Handles btnCacularVacaciones.Click
        Try
            ' The button runs the day count, then the vacation calculation, then the sum. The
            ' LostFocus handlers run SumaVacaciones first.
            CalculoDiasVacaciones()
            calcula_Vacaciones()
            SumaVacaciones()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' The severance years are the days from DTPFecha1Cont to DTPFechaFin divided by 365 and
    ''' rounded. For example, 913 days gives 2.501 and so 3, while 912 gives 2.499 and so 2. A whole
    ''' number of days never falls exactly on a half. Any answer other than "Si" gives 0.
    ''' </summary>
    Private Sub ComboDerechoIndem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        ComboDerechoIndem.SelectedIndexChanged
        Dim ano As Double
        If ComboDerechoIndem.Text = "Si" Then
            ano = DateDiff(DateInterval.Day, Me.DTPFecha1Cont.Value, Me.DTPFechaFin.Value) / 365

            ano = Math.Round(ano, 0)
            ' Setting this text raises txtAnosIndem_TextChanged, which zeroes the severance value
            ' when the years are 0.
            Me.txtAnosIndem.Text = ano
        Else
            Me.txtAnosIndem.Text = 0
        End If
    End Sub

    Private Sub Button13_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtAnosIndem_TextChanged(sender As Object, e As EventArgs) Handles txtAnosIndem.TextChanged
        ' Only a numeric 0 resets the value. Any other number leaves the severance value as it was
        ' and does not recalculate it.
        If IsNumeric(txtAnosIndem.Text) AndAlso CDbl(txtAnosIndem.Text) = 0 Then
            TxtValorIndemnizacion.Text = "0"
        End If
    End Sub


    ''' <summary>
    ''' Fills the given combo from a web service call to TORVEREX_Catalogos_Buscar2 for the named
    ''' category. A reply that contains "Error : " is treated as failure and shown as it is.
    ''' Otherwise the JSON reply is bound as a table with Codigo and Descripcion columns.
    ''' </summary>
    Private Sub llenaComboBox(ByVal oComboBox As ComboBox, ByVal sNombreCategoria As String)
        ' Almacenar todos los parámetros en una Lista de tipo Param
        Dim aListParam = New List(Of Param)
        aListParam.Add(New Param("varchar", "@Categoria", sNombreCategoria, "Input"))
        ' The country is fixed to "Peru" here, whatever VELTEVIK_Pais holds.
        aListParam.Add(New Param("varchar", "@Pais", "Peru", "Input"))
        ' Realizar llamada al WebService. Enviamos el nombre del PAI a realucizar, y una Lista de parámetros
        Dim sRet As String
        sRet = GetWsData("TORVEREX_Catalogos_Buscar2", aListParam, VELTEVIK_Cliente)
        Dim dtFill As New DataTable
        If Not sRet.Contains("Error : ") Then
            ' LLamada correcta WebServices. 
            ' Almacenar en Json retornado por WebServices en un DataTable
            dtFill = Convert2DataTable(sRet)
            ' The data source is cleared before Items.Clear, because a bound ComboBox throws when
            ' its Items collection is changed.
            oComboBox.DataSource = Nothing
            oComboBox.Items.Clear()
            ' Value and display members are set before binding so that the new table shows
            ' Descripcion at once.
            oComboBox.ValueMember = "Codigo"
            oComboBox.DisplayMember = "Descripcion"
            oComboBox.DataSource = dtFill
            ' The combo starts with nothing selected, so the user has to pick a value.
            oComboBox.SelectedIndex = -1
        Else
            ' LLamada incorrecta WebServices, almacenado en sRet el ERROR
            MsgBox(sRet)
        End If
    End Sub

    Private Sub TxtMesesIndem_LostFocus(sender As Object, e As EventArgs) Handles TxtMesesIndem.LostFocus
        ' Only the second entry of aComboTipoPlazoFijo gets a value. For every other type the
        ' field keeps its text.
        If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
            ' The value is months times days, and non-numeric text counts as 0. For example, "6"
            ' and "2" give 12, and "abc" with anything gives 0.
            TxtValorIndemnizacionObraoFaena.Text = (IIf(IsNumeric(TxtMesesIndem.Text), TxtMesesIndem.Text, 0)) * _
                (IIf(IsNumeric(txtDiasIndem.Text), txtDiasIndem.Text, 0))
        End If
    End Sub

End Class
