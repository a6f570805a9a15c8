' Maintains part of the employee record form: it averages three salary entries, moves the saved
' record to another result centre, keeps the record's leave entries, and imports contracts,
' dependants, loans or vacations from another record. Leave entries are started by
' btnLicNuevo_Click or btnLicEditar_Click, checked by Button18_Click and fValidaPeriodoLicencia,
' written by GrabarLicencia and reloaded into DgvLicencia by BuscarLicencias. Pickers exchange
' their choice through shared VELTEVIK_ values, which are set before ShowDialog and read once it
' returns. Queries run on the shared Conn, opened by Abre_Coneccion first and closed by
' Cierra_Coneccion afterwards.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Averages the three salary boxes, counting only those above zero. Example: 300000, 0 and
    ''' 450000 give a divisor of 2 and a result of 375000. A blank TXT1S or TXT2S counts as 0.
    ''' </summary>
    Private Sub TXT3S_LotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT3S.LostFocus
        Dim divisor As Integer

        ' Nothing changes unless TXT3S holds a number, and the vacation recalculation runs only on
        ' that path.
        If (IsNumeric(TXT3S.Text)) Then
            divisor = 0
            If (NumeroOCero(TXT1S.Text) > 0) Then
                divisor += 1
            End If
            If (NumeroOCero(TXT2S.Text) > 0) Then
                divisor += 1
            End If
            ' TXT3S is compared directly because IsNumeric has already accepted it.
            If (TXT3S.Text > 0) Then
                divisor += 1
            End If

            If (divisor > 0) Then
                TxtHabImpoSGrat.Text = ((NumeroOCero(TXT1S.Text) + NumeroOCero(TXT2S.Text) + CDbl(TXT3S.Text)) / divisor)
            Else
                TxtHabImpoSGrat.Text = 0
            End If

            If IsNumeric(TxtHabImpoSGrat.Text) Then
                ' N0 shows the average with no decimals and with group separators.
                TxtHabImpoSGrat.Text = CDbl(TxtHabImpoSGrat.Text).ToString("N0")
            End If

            Call calcula_Vacaciones()

        End If

    End Sub

    ''' <summary>
    ''' Opens the centre-change panel, filled with the current centre and record number, but only
    ''' once the record has been saved, meaning Xidficha is not zero.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If Val(Xidficha) = 0 Then
            MsgBox("Debe registrar Ficha Actual.")
            Exit Sub
        End If

        txtNCCR.Text = TxtCresultado.Text
        txtNC_ficha.Text = TxtNficha.Text

        PanelCambioCR.Visible = True
    End Sub

    Private Sub btnokCCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnokCCR.Click
        Dim CRnuevo As String
        Dim nObra As String

        If Val(Xidficha) = 0 Then
            MsgBox("Debe registrar Ficha Actual.")
            Exit Sub
        End If

        If txtNC_ficha.Text.Trim = "" Then
            MsgBox("Debe Ingresar Numero de Ficha.")
            Exit Sub
        End If

        If txtNCCR.Text.Trim = "" Then
            MsgBox("Debe Seleccionar Centro de Resultado a Cambiar.")
            Exit Sub
        End If

        ' A "No" result leads to a warning that the record is used in payroll centralisation
        ' entries, but the user may still go ahead.
        If Control_Eliminacion("FICHAREM", Xidficha) = "No" Then
            If MsgBox("El registro esta en uso en Asientos de centralización de remuneraciones. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim nfila As Integer
        nObra = ""
        CRnuevo = ""
        CRnuevo = txtNCCR.Text
        ' VELTEVIK_varstr1 is filled only by the cost centre picker, so nothing is changed unless a
        ' cost centre was picked in this session.
        If VELTEVIK_varstr1 <> "" Then
            ' Llena_Obra2 finds the obra value for the picked centre, and it is written together
            ' with the new centre.
            nObra = Llena_Obra2(VELTEVIK_varstr1)
            If MsgBox("¿ Esta seguro de cambiar el centro de resultado , toda la informacion de la ficha se actualizara?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                If CAMBIARCRESULTADOFICHA(Val(Xidficha), CRnuevo, nObra, txtNC_ficha.Text) = True Then
                    MsgBox("Proceso Terminado la Ficha sera actualizada.")
                    TxtCresultado.Text = CRnuevo
                    TxtObra.Text = nObra
                    ' The form closes after a successful change, so the updated record is seen
                    ' only after it is reopened.
                    Me.Close()
                Else
                    MsgBox("No es posible modificar el Centro de Resultado de esta Ficha.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared result and sets the picker action before it opens. An empty result, such
    ''' as when the picker is cancelled, puts the current centre back into txtNCCR.
    ''' </summary>
    Private Sub btnayuda_cr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnayuda_cr1.Click
        Dim nfichagrilla As Integer
        Dim codbuscar As String
        Dim nObra As String

        Dim Recogencr As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Recogencr.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            txtNCCR.Text = VELTEVIK_varstr1
        Else
            txtNCCR.Text = TxtCresultado.Text
        End If
    End Sub

    ''' <summary>
    ''' Only hides and clears the panel; nothing is written.
    ''' </summary>
    Private Sub btncancelCCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancelCCR.Click
        txtNCCR.Clear()
        txtNC_ficha.Clear()
        PanelCambioCR.Visible = False
    End Sub

    ''' <summary>
    ''' Balance is accrued days plus other days minus days taken, with a floor of zero. Example: 15
    ''' + 2 − 20 = −3 shows as 0, and 15 + 2 − 10.5 shows as 6.50. CDbl needs all three boxes to
    ''' hold numbers.
    ''' </summary>
    Private Sub CalcularSaldoVacaciones()
        TxtSaldoDiasVaca.Text = CDbl(TxtDiasVacaCorre.Text) + CDbl(TxtdiasOEmp.Text) - CDbl(TxtDiasVacaTomados.Text)
        If CDbl(TxtSaldoDiasVaca.Text) < 0 Then
            TxtSaldoDiasVaca.Text = 0
        Else
            TxtSaldoDiasVaca.Text = CDbl(TxtSaldoDiasVaca.Text).ToString("N2")
        End If
    End Sub

    ''' <summary>
    ''' Loads this record's leave rows, filtered by client, company, record number and centre, into
    ''' a DataTable that is bound to DgvLicencia.
    ''' </summary>
    Private Sub BuscarLicencias()
        Dim Rs As SqlDataReader
        Dim Rs1 As SqlDataReader
        Dim sSql As String
        Dim sql1 As String
        Dim Sqlcmd As SqlCommand

        Call Abre_Coneccion(False)
        sSql = "exec TORVEREX_RemLicencias_Buscar @Cliente, @Empresa, @Nficha, @CResultado"
        Dim DA As New SqlDataAdapter(sSql, Conn)
        ' Concatenating "" turns a Nothing value into an empty string before it becomes a
        ' parameter.
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DA.SelectCommand.Parameters.AddWithValue("@Nficha", TxtNficha.Text & "")
        DA.SelectCommand.Parameters.AddWithValue("@CResultado", VELTEVIK_CResultado & "")
        Dim BS As New BindingSource
        Dim DT As New DataTable
        Dim Rec As DataRow
        Try
            ' If Fill fails, the error is shown and BS keeps no data source, so the grid is left
            ' with no rows.
            DA.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        DgvLicencia.DataSource = BS.DataSource
        DgvLicencia.Refresh()

        ' When KeyBuscarPres is not zero, the row with that ID becomes current. Binding BS instead
        ' of the table lets Position select it. Find returns −1 when no row matches, and then no
        ' scrolling takes place.
        If KeyBuscarPres <> 0 Then
            Dim i As Integer
            i = BS.Find("ID", KeyBuscarPres)
            BS.Position = i
            DgvLicencia.DataSource = BS
            If i >= 0 Then
                DgvLicencia.FirstDisplayedScrollingRowIndex = i
            End If
        End If
        ButtonEditar.Enabled = True
    End Sub
    Private Sub GrabarLicencia()

        Try
            Dim Rs As SqlDataReader
            Call Abre_Coneccion(False)
            Dim Sqlcmd As New SqlCommand("TORVEREX_RemLicenciasGrabar", Conn)
            Sqlcmd.CommandType = CommandType.StoredProcedure


            '@ID               BIGINT,
            Dim opar As SqlParameter
            opar = New SqlParameter("@ID", SqlDbType.BigInt)
            opar.Value = Val(txtLicId.Text)
            Sqlcmd.Parameters.Add(opar)

            '@Cliente          VARCHAR(10),
            opar = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            opar.Value = VELTEVIK_Cliente
            Sqlcmd.Parameters.Add(opar)

            '@Empresa          VARCHAR(10),
            opar = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            opar.Value = VELTEVIK_Empresa
            Sqlcmd.Parameters.Add(opar)

            '@Nficha           VARCHAR(20),
            opar = New SqlParameter("@Nficha", SqlDbType.VarChar, 20)
            opar.Value = TxtNficha.Text
            Sqlcmd.Parameters.Add(opar)

            '@NdiasLicencia    MONEY,
            opar = New SqlParameter("@NdiasLicencia", SqlDbType.Money)
            ' Button18_Click has already confirmed that this text is numeric.
            opar.Value = CDbl(txtLicDias.Text)
            Sqlcmd.Parameters.Add(opar)

            '@descripcion      VARCHAR(50),
            opar = New SqlParameter("@descripcion", SqlDbType.VarChar, 50)
            opar.Value = txtLicDescripcion.Text
            Sqlcmd.Parameters.Add(opar)

            '@fecha            DATETIME,
            opar = New SqlParameter("@fecha", SqlDbType.DateTime)
            opar.Value = dtpLicFecha.Value
            Sqlcmd.Parameters.Add(opar)

            '@fechaDesde       DATETIME,
            opar = New SqlParameter("@fechaDesde", SqlDbType.DateTime)
            opar.Value = dtpkLicFechadesde.Value
            Sqlcmd.Parameters.Add(opar)

            '@fechaHasta       DATETIME,
            opar = New SqlParameter("@fechaHasta", SqlDbType.DateTime)
            opar.Value = dtpkLicFechahasta.Value
            Sqlcmd.Parameters.Add(opar)

            '@Mes              INT,
            opar = New SqlParameter("@Mes", SqlDbType.Int)
            ' Val yields 0 when the month or year combo text is not numeric.
            opar.Value = Val(cmbLicMes.Text)
            Sqlcmd.Parameters.Add(opar)

            '@Ano              INT,
            opar = New SqlParameter("@Ano", SqlDbType.Int)
            opar.Value = Val(cmbLicAno.Text)
            Sqlcmd.Parameters.Add(opar)

            '@Cresultado       VARCHAR(30),
            opar = New SqlParameter("@Cresultado", SqlDbType.VarChar, 30)
            opar.Value = VELTEVIK_CResultado
            Sqlcmd.Parameters.Add(opar)


            '@IdAct            BIGINT OUTPUT
            opar = New SqlParameter("@IdAct", SqlDbType.BigInt)
            ' @IdAct is the ID the procedure returns, and it is copied into txtLicId.
            opar.Direction = ParameterDirection.Output
            Sqlcmd.Parameters.Add(opar)
            txtLicId.Text = opar.Value

            Rs = Sqlcmd.ExecuteReader()

            txtLicId.Text = opar.Value

            Call Cierra_Coneccion()
            panelNuevaLicencia.Visible = False
            BuscarLicencias()

            MsgBox("Se ha grabado licencia exitosamente.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: days numeric and not zero, a description present, Desde not after
    ''' Hasta, then the payroll period. The first failure shows its message, and nothing is saved.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click

        Dim Flag As Boolean = True

        ' CInt rounds, so "0.4" becomes 0 and is rejected.
        If Not IsNumeric(txtLicDias.Text) OrElse CInt(txtLicDias.Text) = 0 Then
            MessageBox.Show("Numero de dias de licencia invalido")
            Flag = False
        ElseIf txtLicDescripcion.Text.Trim = "" Then
            MessageBox.Show("Ingrese descripcion para licencia")
            Flag = False
        ElseIf dtpkLicFechadesde.Value.Date > dtpkLicFechahasta.Value.Date Then
            MessageBox.Show("Fecha Desde NO puede ser mayor que fecha Hasta.")
            Flag = False
        Else
            If fValidaPeriodoLicencia() Then
                If Flag Then
                    GrabarLicencia()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hides the leave panel without saving.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        panelNuevaLicencia.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the panel for a new entry, with ID 0 and all dates set to now.
    ''' </summary>
    Private Sub btnLicNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicNuevo.Click
        txtLicDescripcion.Clear()
        txtLicDias.Clear()
        txtLicId.Text = 0
        dtpLicFecha.Value = Now
        dtpkLicFechadesde.Value = Now
        dtpkLicFechahasta.Value = Now
        panelNuevaLicencia.Visible = True
    End Sub

    ''' <summary>
    ''' Needs a selected current cell. Resets the panel, then fills it from
    ''' TORVEREX_RemLicencias_Editar using the ID in column 0 of the current row. Null columns fall
    ''' back to empty text, 0 days or now.
    ''' </summary>
    Private Sub btnLicEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicEditar.Click
        Try
            If IsNothing(DgvLicencia.CurrentCell) = False Then
                If DgvLicencia.CurrentCell.Selected = True Then
                    panelNuevaLicencia.Visible = True
                    txtLicDescripcion.Clear()
                    txtLicDias.Clear()
                    txtLicId.Text = 0
                    dtpLicFecha.Value = Now
                    dtpkLicFechadesde.Value = Now
                    dtpkLicFechahasta.Value = Now

                    Dim cmd As SqlCommand
                    Dim rs As SqlDataReader
                    Dim Ds As New DataSet
                    Call Abre_Coneccion(False)
                    cmd = New SqlCommand
                    ' Val turns the column 0 value into a number before it is appended to the
                    ' command text.
                    cmd.CommandText = String.Format("exec TORVEREX_RemLicencias_Editar " & Val(DgvLicencia.Item(0, DgvLicencia.CurrentCell.RowIndex).Value), "'" & VELTEVIK_CResultado & "'")
                    cmd.Connection = Conn
                    rs = cmd.ExecuteReader

                    If rs.Read() Then

                        txtLicId.Text = IIf(DBNull.Value.Equals(rs("ID")), "", rs("ID"))
                        ' CInt rounds the stored day count, so 3.6 shows as 4.
                        txtLicDias.Text = CInt(IIf(DBNull.Value.Equals(rs("NDiasLicencia")), "0", rs("NDiasLicencia")))
                        txtLicDescripcion.Text = IIf(DBNull.Value.Equals(rs("Descripcion")), "", rs("Descripcion"))

                        ' Setting the pickers in code raises ValueChanged. Whenever a loaded date
                        ' differs from the current picker value, the day count set just above is
                        ' replaced by the computed span.
                        dtpLicFecha.Value = CDate(IIf(DBNull.Value.Equals(rs("Fecha")), Now(), rs("Fecha")))
                        dtpkLicFechadesde.Value = CDate(IIf(DBNull.Value.Equals(rs("Desde")), Now(), rs("Desde")))
                        dtpkLicFechahasta.Value = CDate(IIf(DBNull.Value.Equals(rs("Hasta")), Now(), rs("Hasta")))

                    End If
                    rs.Close()
                    Call Cierra_Coneccion()


                Else
                    MsgBox("Debe seleccionar un registro.")
                End If
            Else

                MsgBox("Debe seleccionar un registro.")
            End If
        Catch ex As Exception

        End Try
        ' Runs outside the Try, so the grid is reloaded even when loading the entry failed.
        BuscarLicencias()

    End Sub



    ''' <summary>
    ''' After confirmation, deletes the leave whose ID is in column 0 of the current row, scoped to
    ''' the current centre. Errors are shown, and the grid is reloaded in either case.
    ''' </summary>
    Private Sub BtnLicEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLicEliminar.Click
        If IsNothing(DgvLicencia.CurrentCell) = False Then
            If DgvLicencia.CurrentCell.Selected = True Then
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If


                Call Abre_Coneccion(False)
                Dim cmd As New SqlCommand("TORVEREX_RemLicencias_Eliminar", Conn)  'llamar stored
                cmd.CommandType = CommandType.StoredProcedure
                Dim Parametro As SqlParameter
                'Parámetros ENTRADA
                Parametro = New SqlParameter("@id", SqlDbType.BigInt)
                Parametro.Value = DgvLicencia.Item(0, DgvLicencia.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(Parametro)

                Parametro = New SqlParameter("@cresultado", SqlDbType.VarChar, 30)
                Parametro.Value = VELTEVIK_CResultado
                cmd.Parameters.Add(Parametro)

                Try
                    cmd.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Call Cierra_Coneccion()
                BuscarLicencias()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    ''' <summary>
    ''' Each import button passes a type name to importartipos and then reloads its own section,
    ''' even when the import was cancelled or failed.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_impcontrato.Click
        importartipos("CONTRATOS")
        Call BuscarContrato()
    End Sub

    Private Sub btnimpcarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnimpcarga.Click
        importartipos("CARGAS")
        Llena_Detalle_GrillaCargas()
        Call Suma()
    End Sub

    Private Sub BTNIMPPRESTAMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNIMPPRESTAMO.Click
        importartipos("PRESTAMOS")
        Call BuscarPrestamos()
    End Sub

    Private Sub BTNIMPVACA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNIMPVACA.Click
        importartipos("VACACIONES")
        Llena_Detalle_GrillaVaca()
        Call SumaVacaciones()
        Call Calcula_DiasVacaciones()
    End Sub

    ''' <summary>
    ''' Requires a record number and a saved record. Opens FormBRemFicha filtered by TxtRut, and the
    ''' picker leaves the chosen record's key in VELTEVIK_LlaveActual2. After confirmation,
    ''' IMPORTARDATOSFICHAS copies the chosen type into the current record.
    ''' </summary>
    Private Sub importartipos(tipo As String)

        If TxtNficha.Text = "" Then
            MsgBox("Debe Ingresar Nro De Ficha")
            Exit Sub
        End If
        If Val(Xidficha) = 0 Then
            MsgBox("Debe Ingresar Nro De Ficha")
            Exit Sub
        End If


        Dim ModalForm As New FormBRemFicha
        ' These shared values set up the record picker. VELTEVIK_LlaveActual2 is reset to 0 so that it
        ' is above zero only when a record was picked.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "libera_Mes"
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = TxtRut.Text
        VELTEVIK_LlaveActual4 = "libera_CentroResultado"
        ModalForm.Filtrorut = TxtRut.Text

        ModalForm.ShowDialog()
        If Val(VELTEVIK_LlaveActual2) > 0 Then


            If MsgBox("¿ Esta seguro de importar " & tipo & " desde la ficha seleccionada?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The type is trimmed and upper-cased, so "Cargas" would be sent as "CARGAS".
                If IMPORTARDATOSFICHAS(Val(Xidficha), TxtNficha.Text.Trim, TxtCresultado.Text, VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_LlaveActual2, tipo.Trim.ToUpper, "") = True Then
                    MsgBox("Importacion de " & tipo & " Finalizado.")
                Else
                    MsgBox("No es posible importar los datos desde la ficha seleccionado.")
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns True only when both Desde and Hasta fall in the month and year chosen in the combos.
    ''' Example: with month 3 chosen, a leave from day 28 of month 3 to day 2 of month 4 is rejected
    ''' and shows the warning.
    ''' </summary>
    Private Function fValidaPeriodoLicencia() As Boolean

        Dim FLAG As Boolean
        Dim AnoDesde, AnoHasta, MesDesde, MesHasta As Integer

        AnoDesde = DateAndTime.Year(dtpkLicFechadesde.Value)
        MesDesde = DateAndTime.Month(dtpkLicFechadesde.Value)
        AnoHasta = DateAndTime.Year(dtpkLicFechahasta.Value)
        MesHasta = DateAndTime.Month(dtpkLicFechahasta.Value)

        ' Each Integer is compared with combo text as a number. Because And is used rather than
        ' AndAlso, all four comparisons are evaluated.
        If AnoDesde = cmbLicAno.Text And AnoHasta = cmbLicAno.Text And MesDesde = cmbLicMes.Text And MesHasta = cmbLicMes.Text _
            Then
            FLAG = True
        Else
            MessageBox.Show("Las fechas de la licencia ingresadas no corresponden al periodo de Remuneraciones", "Licencias", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' FLAG starts as False, so any mismatch returns False.
        Return FLAG

    End Function

    ''' <summary>
    ''' The four date handlers recompute the day count inclusively: equal dates give 1, and days 10
    ''' to 14 give 5. Desde on 14 and Hasta on 10 gives −3, which Button18_Click rejects through its
    ''' date-order check.
    ''' </summary>
    Private Sub dtpkLicFechadesde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpkLicFechadesde.LostFocus

        txtLicDias.Text = DateDiff(DateInterval.Day, dtpkLicFechadesde.Value.Date, dtpkLicFechahasta.Value.Date) + 1

    End Sub

    ''' <summary>
    ''' ValueChanged keeps the count in step while a date is picked, and LostFocus repeats the same
    ''' calculation.
    ''' </summary>
    Private Sub dtpkLicFechadesde_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpkLicFechadesde.ValueChanged

        txtLicDias.Text = DateDiff(DateInterval.Day, dtpkLicFechadesde.Value.Date, dtpkLicFechahasta.Value.Date) + 1

    End Sub

    Private Sub dtpkLicFechahasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpkLicFechahasta.LostFocus

        txtLicDias.Text = DateDiff(DateInterval.Day, dtpkLicFechadesde.Value.Date, dtpkLicFechahasta.Value.Date) + 1

    End Sub

    Private Sub dtpkLicFechahasta_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpkLicFechahasta.ValueChanged

        txtLicDias.Text = DateDiff(DateInterval.Day, dtpkLicFechadesde.Value.Date, dtpkLicFechahasta.Value.Date) + 1

    End Sub

End Class
