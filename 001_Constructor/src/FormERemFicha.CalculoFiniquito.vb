' Computes an employee's severance settlement on the record form, using the form's text boxes as
' its working data. Changing a contract date or editing an average or day field starts a chain.
' Stored procedures fill either the three pairs of monthly amounts or the per-job indemnity. The
' vacation and indemnity methods then derive values from those boxes, and each chain ends in
' calcula_totalfiniquito, which also applies the variables in the DGVBuscarV grid. Database calls
' share the form's Conn, opened by Abre_Coneccion and closed by Cierra_Coneccion in a Finally.
' Option Compare Text makes string comparisons here case-insensitive, so "SI" matches "Si" and an
' "h" code counts like "H".
Option Compare Text

Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For the per-job contract type, a stored procedure receives the client, company, record id
    ''' and both contract dates, and returns the days to pay, the indemnity value, total earnings
    ''' and daily pay. Only the first row is read. When no row comes back, the four boxes keep their
    ''' old text, yet the vacation recalculation below still runs.
    ''' </summary>
    Private Sub calcula_IndemPorObraoFaena()

        Try
            Abre_Coneccion(False)
            Dim COMANDO As New SqlClient.SqlCommand
            ' The command is plain text naming the procedure with its parameters in order, and the
            ' dates are sent as the pickers' display text, so the server converts them.
            COMANDO.CommandText = String.Format("TORVEREX_RemFiniquito_CalculoPorObraoFaena @Cliente,@Empresa,@IdFicha,@Fecha1,@Fecha2")
            COMANDO.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            COMANDO.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            COMANDO.Parameters.AddWithValue("@IdFicha", Xidficha)
            COMANDO.Parameters.AddWithValue("@Fecha1", DTPFecha1Cont.Text)
            COMANDO.Parameters.AddWithValue("@Fecha2", DTPFechaFin.Text)
            COMANDO.Connection = Conn
            Dim DR As SqlClient.SqlDataReader
            DR = COMANDO.ExecuteReader()

            If DR.Read = True Then
                TxtMesesIndem.Text = DR.Item("DiasApagar")
                TxtValorIndemnizacionObraoFaena.Text = DR.Item("ValorIndem")
                TxtHaberIndem.Text = DR.Item("TotalHaber")
                txtDiasIndem.Text = DR.Item("DiaRemu")
                ' N0 rounds to a whole number with group separators; for example, 1234567.6 shows
                ' as "1,234,568" in a culture using commas. Later CDbl calls parse this text back
                ' with the current culture.
                If IsNumeric(TxtMesesIndem.Text) Then
                    TxtMesesIndem.Text = CDbl(TxtMesesIndem.Text).ToString("N0")
                End If

                If IsNumeric(TxtValorIndemnizacionObraoFaena.Text) Then
                    TxtValorIndemnizacionObraoFaena.Text = CDbl(TxtValorIndemnizacionObraoFaena.Text).ToString("N0")
                End If
                If IsNumeric(TxtHaberIndem.Text) Then
                    TxtHaberIndem.Text = CDbl(TxtHaberIndem.Text).ToString("N0")
                End If
                If IsNumeric(txtDiasIndem.Text) Then
                    txtDiasIndem.Text = CDbl(txtDiasIndem.Text).ToString("N0")
                End If

            End If

            ' These calls run while the reader is still open; they recompute vacation days and
            ' value, which also refreshes the total.
            CalculoDiasVacaciones()
            calcula_Vacaciones()
            If DR.IsClosed = False Then
                DR.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

            Cierra_Coneccion()
        End Try


    End Sub

    ''' <summary>
    ''' For other contract types, a stored procedure returns three amounts for TXT1..TXT3 and three
    ''' for TXT1S..TXT3S. Their averages go into TxtHabImpo and TxtHabImpoSGrat, which calcula_Indem
    ''' and calcula_Vacaciones read.
    ''' </summary>
    Private Sub calcula_Imponibles()

        Try
            Abre_Coneccion(False)
            Dim COMANDO As New SqlClient.SqlCommand
            COMANDO.CommandText = String.Format("TORVEREX_RemFiniquito_Calcula @IdFicha,@Fecha1,@Fecha2")
            COMANDO.Parameters.AddWithValue("@IdFicha", Xidficha)
            COMANDO.Parameters.AddWithValue("@Fecha1", DTPFecha1Cont.Text)
            COMANDO.Parameters.AddWithValue("@Fecha2", DTPFechaFin.Text)
            COMANDO.Connection = Conn
            Dim DR As SqlClient.SqlDataReader
            DR = COMANDO.ExecuteReader()

            If DR.Read = True Then

                TXT1.Text = DR.Item("TXT1")
                TXT1S.Text = DR.Item("TXT1S")
                TXT2.Text = DR.Item("TXT2")
                TXT2S.Text = DR.Item("TXT2S")
                TXT3.Text = DR.Item("TXT3")
                TXT3S.Text = DR.Item("TXT3S")

                If IsNumeric(TXT1.Text) Then
                    TXT1.Text = CDbl(TXT1.Text).ToString("N0")
                End If

                If IsNumeric(TXT1S.Text) Then
                    TXT1S.Text = CDbl(TXT1S.Text).ToString("N0")
                End If
                If IsNumeric(TXT2.Text) Then
                    TXT2.Text = CDbl(TXT2.Text).ToString("N0")
                End If
                If IsNumeric(TXT2S.Text) Then
                    TXT2S.Text = CDbl(TXT2S.Text).ToString("N0")
                End If

                If IsNumeric(TXT3.Text) Then
                    TXT3.Text = CDbl(TXT3.Text).ToString("N0")
                End If
                If IsNumeric(TXT3S.Text) Then
                    TXT3S.Text = CDbl(TXT3S.Text).ToString("N0")
                End If

                ' Only months with an amount above zero are counted, so a month without pay
                ' doesn't pull the average down. Example: 600,000, 0 and 900,000 give MESES = 2
                ' and an average of 750,000 rather than 500,000.
                Dim MESES As Integer = 0
                If TXT1.Text > 0 Then
                    MESES += 1
                End If
                If TXT2.Text > 0 Then
                    MESES += 1
                End If
                If TXT3.Text > 0 Then
                    MESES += 1
                End If

                Dim MESES2 As Integer = 0
                If TXT1S.Text > 0 Then
                    MESES2 += 1
                End If
                If TXT2S.Text > 0 Then
                    MESES2 += 1
                End If
                If TXT3S.Text > 0 Then
                    MESES2 += 1
                End If

                ' When every month is zero, the average is set to 0 instead of dividing by zero.
                If MESES > 0 Then
                    TxtHabImpo.Text = CDbl((CDbl(TXT1.Text) + CDbl(TXT2.Text) + CDbl(TXT3.Text)) / MESES)
                Else
                    TxtHabImpo.Text = 0
                End If

                If MESES2 > 0 Then
                    TxtHabImpoSGrat.Text = CDbl((CDbl(TXT1S.Text) + CDbl(TXT2S.Text) + CDbl(TXT3S.Text)) / MESES2)
                Else
                    TxtHabImpoSGrat.Text = 0
                End If

                If IsNumeric(TxtHabImpo.Text) Then
                    TxtHabImpo.Text = CDbl(TxtHabImpo.Text).ToString("N0")
                End If
                If IsNumeric(TxtHabImpoSGrat.Text) Then
                    TxtHabImpoSGrat.Text = CDbl(TxtHabImpoSGrat.Text).ToString("N0")
                End If

                ' Days to pay are zero once taken vacation exceeds the accrued days in
                ' txtDiasVacHabf. Otherwise they are TxtDiasVacCorriF minus the taken days rounded
                ' to two decimals; for example, 15 and 5.456 give 15 - 5.46 = 9.54.
                If Val(txt_vactomada.Text) > Val(txtDiasVacHabf.Text) Then
                    txtDiasPagar.Text = 0
                Else
                    txtDiasPagar.Text = CDbl(TxtDiasVacCorriF.Text) - CDbl(CDbl(txt_vactomada.Text).ToString("N2"))

                End If

            End If
            If DR.IsClosed = False Then
                DR.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes days to pay with the same rule as calcula_Imponibles, but without rounding the
    ''' taken days. It then prices vacations on a 30-day month and refreshes the total.
    ''' </summary>
    Private Sub calcula_Vacaciones()

        If Val(txt_vactomada.Text) > Val(txtDiasVacHabf.Text) Then
            txtDiasPagar.Text = 0
        Else
            txtDiasPagar.Text = CDbl(TxtDiasVacCorriF.Text) - CDbl(txt_vactomada.Text)

        End If

        ' The value is based on TxtDiasVacCorriF, not txtDiasPagar; for example, 600,000 × 15 / 30
        ' = 300,000, shown as 300,000.00 by N2.
        TxtValorVacaciones.Text = CDbl(TxtHabImpoSGrat.Text) * CDbl(TxtDiasVacCorriF.Text) / 30

        If IsNumeric(TxtValorVacaciones.Text) Then
            TxtValorVacaciones.Text = CDbl(TxtValorVacaciones.Text).ToString("N2")
        End If

        calcula_totalfiniquito()
    End Sub

    ''' <summary>
    ''' anos picks which count to refresh: "servicio" fills TxtAnosServ from the contract start, and
    ''' "1cotizacion" fills txtAnos1Cot from DTPFecha1Cot. Any other value does nothing.
    ''' </summary>
    Private Sub calculoAnosServ(ByVal anos As String)
        Dim difanos As Long
        Dim difanos1cot As Integer
        Try
            If anos = "servicio" Then
                ' The reference date is the first day of the month given by ComboMes and TxtAno,
                ' parsed with the current culture. DateDiff by year counts calendar-year
                ' boundaries crossed, so a December start gives 1 by the following January. A
                ' parse failure ends in the generic message.
                difanos = DateDiff(DateInterval.Year, DTPFInicioContra.Value, Convert.ToDateTime("01/" & ComboMes.Text & "/" & TxtAno.Text))
                TxtAnosServ.Text = Convert.ToString(difanos)
            ElseIf anos = "1cotizacion" Then
                difanos1cot = DateDiff(DateInterval.Year, DTPFecha1Cot.Value, Convert.ToDateTime("01/" & ComboMes.Text & "/" & TxtAno.Text))
                txtAnos1Cot.Text = Convert.ToString(difanos1cot)
            End If
        Catch ex As Exception
            MsgBox("Error al calcular fecha.")
        End Try
    End Sub

    ''' <summary>
    ''' When ComboDerechoIndem is "Si", the indemnity is the average taxable pay times txtAnosIndem,
    ''' with the average capped at 90 UF. Without that right, both years and value are zeroed. The
    ''' method ends by refreshing the total.
    ''' </summary>
    Private Sub calcula_Indem()

        ' The UF value is looked up for the day before the first of the selected month, that is,
        ' the last day of the previous month.
        Dim ufanterior As String = "01/" & ComboMes.Text & "/" & TxtAno.Text
        ufanterior = DateAdd(DateInterval.Day, -1, CDate(ufanterior))

        Dim parauf As Double = ObtieneValorMoneda(ufanterior, "UF")

        If ComboDerechoIndem.Text = "Si" Then

            ' With no UF value for the last day of the previous month the cap is skipped and the
            ' full average is used.
            If parauf <> 0 Then
                ' The cap overwrites TxtHabImpo itself, so the displayed average changes too.
                ' Example: a UF of 36,000 and an average of 4,000,000 give 111.1 UF, so the
                ' average becomes 3,240,000; with 5 years the indemnity is 16,200,000.
                If (CDbl(TxtHabImpo.Text) / parauf) > 90 Then
                    TxtHabImpo.Text = CDbl(90 * parauf)
                End If
            End If
            ' TxtHabImpo and txtAnosIndem must hold numeric text here, since CDbl throws otherwise
            ' and this method has no handler.
            TxtValorIndemnizacion.Text = CDbl(TxtHabImpo.Text) * CDbl(txtAnosIndem.Text)
        Else
            txtAnosIndem.Text = 0
            TxtValorIndemnizacion.Text = 0
        End If


        If IsNumeric(TxtValorIndemnizacion.Text) Then
            TxtValorIndemnizacion.Text = CDbl(TxtValorIndemnizacion.Text).ToString("N0")
        End If

        calcula_totalfiniquito()

    End Sub

    ''' <summary>
    ''' With the contract type equal to aComboTipoPlazoFijo(1), the total starts from the per-job
    ''' indemnity; otherwise it starts from the general indemnity. Vacations are added in both
    ''' cases. A non-numeric box adds nothing, so a blank field doesn't stop the sum.
    ''' </summary>
    Private Sub calcula_totalfiniquito()
        Dim totfin As Double = 0
        If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
            If IsNumeric(TxtValorIndemnizacionObraoFaena.Text) Then
                totfin += CDbl(TxtValorIndemnizacionObraoFaena.Text)
            End If
            If IsNumeric(TxtValorVacaciones.Text) Then
                totfin += CDbl(TxtValorVacaciones.Text)
            End If
        Else
            If IsNumeric(TxtValorIndemnizacion.Text) Then
                totfin += CDbl(TxtValorIndemnizacion.Text)
            End If
            If IsNumeric(TxtValorVacaciones.Text) Then
                totfin += CDbl(TxtValorVacaciones.Text)
            End If
        End If


        ' Each grid row adds or subtracts Valor2 according to the first letter of CodVar: H adds,
        ' D subtracts, and other codes or non-numeric values are skipped. Example: an indemnity of
        ' 1,000,000, vacations of 300,000, an H row of 50,000 and a D row of 20,000 give
        ' 1,330,000.
        If DGVBuscarV.Rows.Count > 0 Then
            For Each Fila As DataGridViewRow In DGVBuscarV.Rows
                If IsNumeric(Fila.Cells("Valor2").Value.ToString) Then
                    If Mid(Fila.Cells("CodVar").Value.ToString, 1, 1) = "H" Then
                        totfin += (Fila.Cells("Valor2").Value.ToString)
                    ElseIf Mid(Fila.Cells("CodVar").Value.ToString, 1, 1) = "D" Then
                        totfin -= (Fila.Cells("Valor2").Value.ToString)
                    End If
                End If
            Next
        End If

        ' The total is written unformatted first, then reformatted with N0 so it shows as a whole
        ' number.
        txttotalfiniquito.Text = totfin.ToString

        If IsNumeric(txttotalfiniquito.Text) Then
            txttotalfiniquito.Text = CDbl(txttotalfiniquito.Text).ToString("N0")
        End If

    End Sub


    ''' <summary>
    ''' Indemnity and then vacations are recomputed. Both end in calcula_totalfiniquito, so the
    ''' total is computed twice, and the second pass holds both new values.
    ''' </summary>
    Private Sub TxtHabImpo_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtHabImpo.LostFocus
        calcula_Indem()
        calcula_Vacaciones()
    End Sub

    Private Sub txtAnosIndem_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnosIndem.LostFocus
    End Sub

    Private Sub TxtHabImpoSGrat_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtHabImpoSGrat.LostFocus
        calcula_Vacaciones()
    End Sub

    Private Sub TxtDiasVacCorriF_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiasVacCorriF.LostFocus
        calcula_Vacaciones()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        actualizavariablesfiniquito()
    End Sub

    ''' <summary>
    ''' Needs a nonzero contract id. The stored procedure refreshes the settlement's variable values
    ''' on the server for this client and company.
    ''' </summary>
    Private Sub actualizavariablesfiniquito()
        If Val(TxtidContratof.Text) <> 0 Then

            Try

                Abre_Coneccion(False)

                Dim COMANDO As New SqlClient.SqlCommand("TORVEREX_RemFiniquitoDetalleValorVar_Actualizar", Conn)
                COMANDO.CommandType = CommandType.StoredProcedure

                Dim prmCliente As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                prmCliente.Value = VELTEVIK_Cliente
                COMANDO.Parameters.Add(prmCliente)

                Dim prmEmpresa As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                prmEmpresa.Value = VELTEVIK_Empresa
                COMANDO.Parameters.Add(prmEmpresa)

                Dim prmIdContrato As New SqlClient.SqlParameter("@IdContrato", SqlDbType.BigInt)
                prmIdContrato.Value = Val(TxtidContratof.Text)
                COMANDO.Parameters.Add(prmIdContrato)

                ' The inner Finally closes the connection even if the procedure fails. On failure,
                ' the grid reload and total are skipped and the error reaches the outer Catch.
                Try
                    COMANDO.ExecuteReader().Close()
                Finally
                    Cierra_Coneccion()
                End Try

                buscar_variableFiniquito()

                calcula_totalfiniquito()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        Else
            MsgBox("Debe generar Finiquito para poder actualizar")

        End If
    End Sub

    ''' <summary>
    ''' Runs only when the contract id is above zero. It deletes the contract header for this record
    ''' on the server, then reloads the grid and parameters. It also resets the settlement fields to
    ''' zero, clears the cause and justification, and sets the state to the first aEstadoRem entry.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        If Val(TxtidContratof.Text) > 0 Then
            Try
                Abre_Coneccion(False)

                Dim COMANDO As New SqlClient.SqlCommand("TORVEREX_RemContratoCabeza_Eliminar", Conn)
                COMANDO.CommandType = CommandType.StoredProcedure

                Dim prmidcontrato As New SqlClient.SqlParameter("@IdContrato", SqlDbType.BigInt)
                prmidcontrato.Value = Val(TxtidContratof.Text)
                COMANDO.Parameters.Add(prmidcontrato)

                Dim prmcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                prmcliente.Value = VELTEVIK_Cliente
                COMANDO.Parameters.Add(prmcliente)

                Dim prmempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                prmempresa.Value = VELTEVIK_Empresa
                COMANDO.Parameters.Add(prmempresa)

                Dim prmIdficha As New SqlClient.SqlParameter("@idficha", SqlDbType.BigInt)
                prmIdficha.Value = Xidficha
                COMANDO.Parameters.Add(prmIdficha)

                ' The connection is closed before the reloads, and the reloads run only if the
                ' delete succeeded.
                Try
                    COMANDO.ExecuteReader().Close()
                Finally
                    Cierra_Coneccion()
                End Try
                Cheqfiniquito.Checked = False

                buscar_variableFiniquito()
                BuscarParamFiniquito()

                TXT1.Text = 0
                TXT2.Text = 0
                TXT3.Text = 0
                TXT1S.Text = 0
                TXT2S.Text = 0
                TXT3S.Text = 0
                TxtHabImpo.Text = 0
                TxtHabImpoSGrat.Text = 0
                txtAnosIndem.Text = 0
                TxtValorIndemnizacion.Text = 0
                TxtValorIndemnizacionObraoFaena.Text = 0
                txtDiasVacHabf.Text = 0
                TxtDiasVacCorriF.Text = 0
                TxtValorVacaciones.Text = 0
                txt_vactomada.Text = 0
                TxtCausal.Clear()
                TxtJustifica.Clear()
                ComboEstado.Text = aEstadoRem(0)

                MsgBox("Se eliminio Finiquito")

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The attachments window gets its context from the shared VELTEVIK_ variables, so they are set
    ''' before the modal dialog opens. Edit and delete rights come from Valida_Usuario.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim ventana As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "FichaRemu"
        VELTEVIK_LlaveActual2 = Val(TxtIdPer.Text)
        ventana.MOD_EDITA = IIf(Valida_Usuario("L10", 3) = True, "Si", "No")
        ventana.MOD_ELIMINA = IIf(Valida_Usuario("L10", 4) = True, "Si", "No")
        ventana.ShowDialog()
    End Sub

    Private Sub Buttonayudavolnoafp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonayudavolnoafp.Click

        Dim formbaf As New FormBAFP


        ' The shared variables are cleared first, so closing the picker without a choice leaves
        ' the three boxes empty rather than showing an earlier selection.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_AccionActual = "Seleccionar"

        formbaf.ShowDialog()

        ' ShowDialog blocks until the picker closes, so the values read here are the ones it left.
        txtafpvol.Text = VELTEVIK_varstr1
        txtcodafpvol.Text = VELTEVIK_varstr2
        txtcodafpprevvol.Text = VELTEVIK_varstr3

    End Sub

    Private Sub ComboAfiliadoVoluntario_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboAfiliadoVoluntario.SelectedValueChanged
        habilita_AfiliadoVoluntario()
    End Sub

    ''' <summary>
    ''' The two percentage boxes can be edited only when the combo reads "Si"; any other text,
    ''' including empty, locks them.
    ''' </summary>
    Private Sub habilita_AfiliadoVoluntario()
        If ComboAfiliadoVoluntario.Text = "Si" Then
            TxtPorcFondoAFP.ReadOnly = False
            TxtPorcAdicAFP.ReadOnly = False
        Else
            TxtPorcFondoAFP.ReadOnly = True
            TxtPorcAdicAFP.ReadOnly = True

        End If
    End Sub

    Private Sub DtpIngresoVacaciones_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpIngresoVacaciones.TextChanged
        Calcula_DiasVacaciones()
    End Sub

    Private Sub DtpFhastaVacaciones_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpFhastaVacaciones.TextChanged
        CalculoDiasVacaciones()
        CalcularSaldoVacaciones()
    End Sub

    ''' <summary>
    ''' The contract type decides which stored-procedure calculation refills the fields before
    ''' SumaVacaciones runs.
    ''' </summary>
    Private Sub DTPFecha1Cont_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFecha1Cont.TextChanged

        If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
            calcula_IndemPorObraoFaena()
            SumaVacaciones()
        Else
            calcula_Imponibles()
            SumaVacaciones()
        End If

    End Sub


    ''' <summary>
    ''' Makes the same choice as the start-date handler, then refreshes the vacation-day count,
    ''' vacation value and balance, and finally resets the indemnity years.
    ''' </summary>
    Private Sub DTPFechaFin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFechaFin.TextChanged
        Dim meses As Double
        If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
            calcula_IndemPorObraoFaena()
            SumaVacaciones()
            CalculoDiasVacaciones()
            calcula_Vacaciones()
            CalcularSaldoVacaciones()
        Else
            calcula_Imponibles()
            SumaVacaciones()
            CalculoDiasVacaciones()
            calcula_Vacaciones()
            CalcularSaldoVacaciones()
        End If

        If ComboDerechoIndem.Text = "Si" Then

            ' Years are the days between the two dates divided by 365 and rounded; for example,
            ' 1,826 days give 5.003, stored as 5. The indemnity value isn't recomputed here, so
            ' calcula_Indem picks up the new years the next time it runs.
            meses = Math.Round((DateDiff("d", DTPFecha1Cont.Value, DTPFechaFin.Value) / 365), 0)
            txtAnosIndem.Text = meses

        Else
            txtAnosIndem.Text = 0
        End If



    End Sub

    Private Sub TxtDiasVacaCorre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiasVacaCorre.LostFocus
    End Sub

    Private Sub TxtDiasVacaTomados_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiasVacaTomados.LostFocus

    End Sub

    ''' <summary>
    ''' Splits the vacation period into whole months and leftover days, stored in the form-level
    ''' fields XMESES and XDIAS before SumaVacaciones runs.
    ''' </summary>
    Private Sub Calcula_DiasVacaciones()

        XDIAI = DateAndTime.Day(DtpIngresoVacaciones.Value)
        XDIAF = DateAndTime.Day(DtpFhastaVacaciones.Value)
        XANO = DateAndTime.Year(DtpFhastaVacaciones.Value) - DateAndTime.Year(DtpIngresoVacaciones.Value)

        ' One month is subtracted when the end day is before the start day, so the months count
        ' only completed months. Leftover days use a 30-day month. Example: from day 10 to day 5
        ' gives 30 - 10 + 5 + 1 = 26.
        If DateDiff("d", DtpIngresoVacaciones.Value, DtpFhastaVacaciones.Value) >= 1 And XDIAF >= XDIAI Then
            ' Example: from day 10 of month 3 to day 20 of month 7 in the same year gives 4 months
            ' and 11 days, counting the end day.
            XMESES = DateAndTime.Month(DtpFhastaVacaciones.Value) - DateAndTime.Month(DtpIngresoVacaciones.Value) + XANO * 12
            XDIAS = XDIAF - XDIAI + 1
        Else
            ' Example: from day 10 of month 3 to day 5 of month 7 gives 7 - 3 - 1 = 3 months and
            ' 26 days. A same-day or reversed range also lands here.
            XMESES = DateAndTime.Month(DtpFhastaVacaciones.Value) - DateAndTime.Month(DtpIngresoVacaciones.Value) - 1 + XANO * 12
            XDIAS = 30 - XDIAI + XDIAF + 1
        End If

        SumaVacaciones()


    End Sub

    ''' <summary>
    ''' Taken days change the balance, so the sums, the day count and the vacation value are
    ''' refreshed in that order, and the last step also refreshes the total.
    ''' </summary>
    Private Sub txt_vactomada_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_vactomada.LostFocus
        SumaVacaciones()
        CalculoDiasVacaciones()
        calcula_Vacaciones()
    End Sub

    ''' <summary>
    ''' Lets the user override the days to pay. Unlike calcula_Vacaciones, the value here uses
    ''' txtDiasPagar; for example, 600,000 × 9.5 / 30 = 190,000.00. Non-numeric input is ignored and
    ''' leaves the value and total unchanged.
    ''' </summary>
    Private Sub txtDiasPagar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiasPagar.LostFocus
        If IsNumeric(txtDiasPagar.Text) Then
            TxtValorVacaciones.Text = CDbl(TxtHabImpoSGrat.Text) * CDbl(txtDiasPagar.Text) / 30
            If IsNumeric(TxtValorVacaciones.Text) Then
                TxtValorVacaciones.Text = CDbl(TxtValorVacaciones.Text).ToString("N2")
            End If
            calcula_totalfiniquito()
        End If

    End Sub

End Class
