' Calculates, saves and reloads one record's data on this form through stored procedures on the
' shared connection Conn, which each method opens with Abre_Coneccion and closes with
' Cierra_Coneccion. grabarFiniquito gathers the form's date pickers, combo boxes and text boxes
' into one call to TORVEREX_RemContratoCabeza_Grabar. It then puts the id the procedure returns
' into TxtidContratof and refreshes through BuscarParamFiniquito and buscar_variableFiniquito.
' llenaCabezaFiniquito works the other way, reading the record by that id and filling the same
' controls, so both methods must keep the same control-to-column mapping. Option Compare Text
' makes every string = comparison in the file ignore case, so "si" matches "Si".
Option Compare Text
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs TORVEREX_remvaraibles_calcular for the record in Xidficha unless the period is closed
    ''' or the CalFin option is off. In either of those cases it only shows a message and sends
    ''' nothing to the database. Unlike grabarFiniquito, a database error is not shown here but
    ''' rethrown, with the connection already closed, so the caller must catch it.
    ''' </summary>
    Private Sub calcularficha()
        ' The period counts as closed when VELTEVIK_EstadoPeriodoRem equals aEstadoPeriodo(1).
        ' This check comes first, so the CalFin option is read only for an open period.
        If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Calcular")
        Else
            ' Because of Option Compare Text, an option value stored as "SI" or "si" also enables
            ' the calculation; any other value falls to the message below.
            If (Lee_Opciones("CalFin") = "Si") Then
                Dim comand As New SqlCommand
                Try
                    Abre_Coneccion(False)
                    Dim Cmd As SqlCommand = New SqlCommand("TORVEREX_remvaraibles_calcular", Conn)
                    Cmd.CommandType = CommandType.StoredProcedure
                    ' CommandTimeout is in seconds, so this call may wait about 83 minutes before
                    ' it fails.
                    Cmd.CommandTimeout = 5000

                    Dim par11 As SqlParameter
                    par11 = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                    par11.Value = VELTEVIK_Cliente
                    Cmd.Parameters.Add(par11)

                    Dim par2 As SqlParameter
                    par2 = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                    par2.Value = VELTEVIK_Empresa
                    Cmd.Parameters.Add(par2)

                    Dim par3 As SqlParameter
                    par3 = New SqlParameter("@CResultado", SqlDbType.VarChar, 20)
                    par3.Value = TxtCresultado.Text
                    Cmd.Parameters.Add(par3)

                    Dim par6 As SqlParameter
                    par6 = New SqlParameter("@ano", SqlDbType.BigInt)
                    ' The period is taken from VELTEVIK_Fecha, not from ComboMes or TxtAno.
                    par6.Value = Year(VELTEVIK_Fecha)
                    Cmd.Parameters.Add(par6)

                    Dim par7 As SqlParameter
                    par7 = New SqlParameter("@mes", SqlDbType.BigInt)
                    ' Both parts come from the same date, so a date in March sends @mes = 3
                    ' together with that date's year as @ano.
                    par7.Value = Month(VELTEVIK_Fecha)
                    Cmd.Parameters.Add(par7)

                    Dim par12 As SqlParameter
                    par12 = New SqlParameter("@Nomina", SqlDbType.VarChar, 30)
                    par12.Value = ""
                    Cmd.Parameters.Add(par12)

                    Dim par13 As SqlParameter
                    par13 = New SqlParameter("@IdFichaP", SqlDbType.BigInt)
                    ' If Xidficha holds text, Val keeps only its leading digits: an empty value
                    ' sends 0 and "42x" sends 42.
                    par13.Value = Val(Xidficha)
                    Cmd.Parameters.Add(par13)

                    Cmd.ExecuteNonQuery()
                    Cierra_Coneccion()
                Catch elError As Exception
                    Cierra_Coneccion()
                    ' Chr(13) puts the database message on its own line under the fixed text. Only
                    ' the message text is carried on, not the original exception object.
                    Throw New Exception("Error al Actualizar Calculo de Ficha: " + Chr(13).ToString + elError.Message.ToString())
                End Try
            Else
                MsgBox("Calculo Variables de Finiquito No habilitado")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends every field of this section in one call, then stores the id that comes back and
    ''' reloads the related data. Any failure, including bad input, appears in a message box with
    ''' its full stack text and is not passed to the caller.
    ''' </summary>
    Private Sub grabarFiniquito()

        Try
            Abre_Coneccion(False)
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand("TORVEREX_RemContratoCabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            'parametros
            Dim par17 As SqlParameter
            par17 = New SqlParameter("@idContrato", SqlDbType.BigInt)
            ' Val gives 0 for an empty box, so the procedure receives 0 when no record id has been
            ' loaded yet.
            par17.Value = Val(TxtidContratof.Text)
            Cmd.Parameters.Add(par17)

            Dim par18 As SqlParameter
            par18 = New SqlParameter("@NFicha", SqlDbType.VarChar, 30)
            par18.Value = TxtNficha.Text
            Cmd.Parameters.Add(par18)

            Dim par4 As SqlParameter
            par4 = New SqlParameter("@descripcion", SqlDbType.VarChar, 300)
            par4.Value = "Desde Finiquito"
            Cmd.Parameters.Add(par4)

            Dim par5 As SqlParameter
            par5 = New SqlParameter("@TipoContrato", SqlDbType.VarChar, 50)
            par5.Value = "FiniquitoDesdeSistema"
            Cmd.Parameters.Add(par5)

            Dim par6 As SqlParameter
            par6 = New SqlParameter("@Fecha", SqlDbType.VarChar, 20)
            par6.Value = VELTEVIK_Fecha
            Cmd.Parameters.Add(par6)

            Dim par7 As SqlParameter
            par7 = New SqlParameter("@FechaVcto", SqlDbType.VarChar, 20)
            ' @Fecha and @FechaVcto both get VELTEVIK_Fecha, so the two dates sent are always
            ' equal.
            par7.Value = VELTEVIK_Fecha
            Cmd.Parameters.Add(par7)

            Dim par8 As SqlParameter
            par8 = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            par8.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(par8)

            Dim par9 As SqlParameter
            par9 = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            par9.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(par9)

            ' @IdContratoAct is output only. Its value is read after ExecuteNonQuery and written
            ' back to TxtidContratof.
            Dim par10 As SqlParameter = New SqlParameter("@IdContratoAct", SqlDbType.BigInt)
            par10.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(par10)

            Dim par10a As SqlParameter
            par10a = New SqlParameter("@cresultado", SqlDbType.VarChar, 30)
            par10a.Value = VELTEVIK_CResultado
            Cmd.Parameters.Add(par10a)
            'fecha1cont y fecha fin 
            Dim par13 As SqlParameter
            par13 = New SqlParameter("@Fecha1Cont", SqlDbType.VarChar, 10)
            par13.Value = DTPFecha1Cont.Value
            Cmd.Parameters.Add(par13)

            Dim par14 As SqlParameter
            par14 = New SqlParameter("@FechaFin", SqlDbType.VarChar, 10)
            par14.Value = DTPFechaFin.Value
            Cmd.Parameters.Add(par14)

            Dim par15 As SqlParameter
            par15 = New SqlParameter("@DerechoIndem", SqlDbType.VarChar, 2)
            par15.Value = ComboDerechoIndem.Text
            Cmd.Parameters.Add(par15)

            Dim par16 As SqlParameter
            par16 = New SqlParameter("@Causal", SqlDbType.VarChar, 85)
            par16.Value = TxtCausal.Text
            Cmd.Parameters.Add(par16)

            Dim par17a As SqlParameter
            par17a = New SqlParameter("@Justifica", SqlDbType.VarChar, 85)
            par17a.Value = TxtJustifica.Text
            Cmd.Parameters.Add(par17a)

            Dim par18a As SqlParameter
            par18a = New SqlParameter("@AnosIndem", SqlDbType.Money)
            ' Val reads only leading digits and treats a period as the decimal mark, so "3,5"
            ' becomes 3 and "2.5" becomes 2.5. llenaCabezaFiniquito does not reformat this box or
            ' TxtMesesIndem, so a reload puts no group separators in them.
            par18a.Value = Val(txtAnosIndem.Text)
            Cmd.Parameters.Add(par18a)

            Dim par19 As SqlParameter
            par19 = New SqlParameter("@MesesIndem", SqlDbType.Money)
            par19.Value = Val(TxtMesesIndem.Text)
            Cmd.Parameters.Add(par19)

            Dim par20 As SqlParameter
            par20 = New SqlParameter("@DiasVacCorri", SqlDbType.Money)
            ' IsNumeric guards CDbl, so an empty or non-numeric box sends 0 instead of throwing.
            ' Unlike Val, CDbl follows the current culture. Text such as "1,234,568", written by
            ' llenaCabezaFiniquito, therefore reads back as 1234568 where that culture groups
            ' digits with commas.
            par20.Value = CDbl(IIf(IsNumeric(TxtDiasVacCorriF.Text) = True, TxtDiasVacCorriF.Text, 0))
            Cmd.Parameters.Add(par20)

            Dim par20a As SqlParameter
            par20a = New SqlParameter("@DiasVacHab", SqlDbType.Money)
            par20a.Value = CDbl(IIf(IsNumeric(txtDiasVacHabf.Text) = True, txtDiasVacHabf.Text, 0))
            Cmd.Parameters.Add(par20a)

            Dim par21 As SqlParameter
            par21 = New SqlParameter("@HabImpo", SqlDbType.Money)
            ' When ComboTipoPlazoFijo.Text equals aComboTipoPlazoFijo(1), @HabImpo comes from
            ' TxtHaberIndem and @ValorIndemnizacion comes from TxtValorIndemnizacionObraoFaena.
            ' Otherwise they come from TxtHabImpo and TxtValorIndemnizacion. llenaCabezaFiniquito
            ' makes the same choice when loading, so a change here must be matched there.
            If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
                par21.Value = CDbl(IIf(IsNumeric(TxtHaberIndem.Text) = True, TxtHaberIndem.Text, 0))
            Else
                par21.Value = CDbl(IIf(IsNumeric(TxtHabImpo.Text) = True, TxtHabImpo.Text, 0))
            End If


            Cmd.Parameters.Add(par21)

            Dim par22 As SqlParameter
            par22 = New SqlParameter("@HabImpoSGrat", SqlDbType.Money)
            par22.Value = CDbl(IIf(IsNumeric(TxtHabImpoSGrat.Text) = True, TxtHabImpoSGrat.Text, 0))
            Cmd.Parameters.Add(par22)

            Dim par14a As SqlParameter
            par14a = New SqlParameter("@finiquito", SqlDbType.VarChar, 2)
            ' The check box is sent as "Si" or "No". On reload it is ticked only for "Si", in any
            ' letter case.
            If Cheqfiniquito.Checked Then
                par14a.Value = "Si"
            Else
                par14a.Value = "No"
            End If
            Cmd.Parameters.Add(par14a)

            Dim par23a As SqlParameter
            par23a = New SqlParameter("@ValorIndemnizacion", SqlDbType.Money)

            If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
                par23a.Value = CDbl(IIf(IsNumeric(TxtValorIndemnizacionObraoFaena.Text) = True, TxtValorIndemnizacionObraoFaena.Text, 0))
            Else
                par23a.Value = CDbl(IIf(IsNumeric(TxtValorIndemnizacion.Text) = True, TxtValorIndemnizacion.Text, 0))
            End If
            Cmd.Parameters.Add(par23a)

            Dim par24 As SqlParameter
            par24 = New SqlParameter("@ValorVacaciones", SqlDbType.Money)
            par24.Value = CDbl(IIf(IsNumeric(TxtValorVacaciones.Text) = True, TxtValorVacaciones.Text, 0))
            Cmd.Parameters.Add(par24)


            ' nuevos parametros
            Dim par30 As SqlParameter
            ' Month and year come from the form's own boxes, while calcularficha uses VELTEVIK_Fecha.
            ' The two can refer to different periods.
            par30 = New SqlParameter("@mes", SqlDbType.Int)
            ' Val reads the leading number of the combo text: an entry that starts with digits
            ' gives that number, and one that starts with a letter gives 0.
            par30.Value = Val(ComboMes.Text)
            Cmd.Parameters.Add(par30)

            Dim par31 As SqlParameter
            par31 = New SqlParameter("@ano", SqlDbType.Int)
            par31.Value = Val(TxtAno.Text)
            Cmd.Parameters.Add(par31)

            Dim par33 As SqlParameter
            par33 = New SqlParameter("@TipoPlazoFijo", SqlDbType.VarChar, 20)
            par33.Value = ComboTipoPlazoFijo.Text
            Cmd.Parameters.Add(par33)

            Dim par24b As SqlParameter
            par24b = New SqlParameter("@Valortotal", SqlDbType.Money)
            par24b.Value = CDbl(IIf(IsNumeric(txttotalfiniquito.Text) = True, txttotalfiniquito.Text, 0))
            Cmd.Parameters.Add(par24b)

            Dim par32 As SqlParameter
            par32 = New SqlParameter("@DiasVarProg", SqlDbType.Money)
            par32.Value = CDbl(IIf(IsNumeric(TxtdiasOEmpF.Text) = True, TxtdiasOEmpF.Text, 0))
            Cmd.Parameters.Add(par32)

            Dim par34 As SqlParameter
            par34 = New SqlParameter("@VacTomada", SqlDbType.Money)
            par34.Value = CDbl(IIf(IsNumeric(txt_vactomada.Text) = True, txt_vactomada.Text, 0))
            Cmd.Parameters.Add(par34)

            Dim par35 As SqlParameter
            par35 = New SqlParameter("@DiasaPagar", SqlDbType.Money)
            par35.Value = CDbl(IIf(IsNumeric(txtDiasPagar.Text) = True, txtDiasPagar.Text, 0))
            Cmd.Parameters.Add(par35)

            Dim par37a As SqlParameter
            par37a = New SqlParameter("@DiasIndPlazoFijo", SqlDbType.Money)
            ' @DiasIndPlazoFijo is always sent from txtDiasIndem, while llenaCabezaFiniquito fills
            ' that box only in the aComboTipoPlazoFijo(1) case.
            par37a.Value = CDbl(IIf(IsNumeric(txtDiasIndem.Text) = True, txtDiasIndem.Text, 0))
            Cmd.Parameters.Add(par37a)

            Cmd.ExecuteNonQuery()
            ' The connection closes before the refresh calls. The output parameter keeps its value
            ' after the connection closes, so par10 can still be read.
            Cierra_Coneccion()
            TxtidContratof.Text = par10.Value
            ' These refreshes run only after a successful save. If either one throws, the message
            ' box below reports that error too, and Cierra_Coneccion is called a second time.
            BuscarParamFiniquito()
            buscar_variableFiniquito()



        Catch elError As Exception
            Cierra_Coneccion()
            MsgBox(elError.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the record named by TxtidContratof into the form by running
    ''' TORVEREX_RemContratoCabeza_Editar and reading only its first row, then rewrites the numeric
    ''' boxes in display format. When no row comes back, the controls keep their previous values.
    ''' </summary>
    Private Sub llenaCabezaFiniquito()

        Dim DatSet As DataSet = New DataSet()
        Dim Da As SqlDataAdapter

        ' An empty or non-numeric id gives 0, and the method returns before the connection opens.
        If Val(TxtidContratof.Text) = 0 Then Exit Sub


        Abre_Coneccion(False)
        Dim Dr As SqlDataReader

        Dim Cmd As SqlCommand = New SqlCommand()
        ' Val makes the argument always a number, so the text can only be the procedure name
        ' followed by digits, for example "TORVEREX_RemContratoCabeza_Editar 125". String.Format gets
        ' no placeholders and leaves the text as it is.
        Cmd.CommandText = String.Format("TORVEREX_RemContratoCabeza_Editar " & Val(TxtidContratof.Text))
        ' CommandType stays Text, so the server runs the string as a batch that calls the
        ' procedure with one positional argument.
        Cmd.Connection = Conn
        Dr = Cmd.ExecuteReader()

        If Dr.Read Then
            TxtidContratof.Text = IIf(System.DBNull.Value.Equals(Dr.Item("IdContrato")) = True, 0, Dr.Item("IdContrato"))
            ' fecha 1° y fecha fin

            DTPFechaFin.Value = IIf(System.DBNull.Value.Equals(Dr.Item("FechaFin")) = True, "01/01/1900", Dr.Item("FechaFin"))
            ' A null date shows as 1 January 1900. The text "01/01/1900" reads as that date
            ' whether the culture puts the day or the month first.
            DTPFecha1Cont.Value = IIf(System.DBNull.Value.Equals(Dr.Item("Fecha1Cont")) = True, "01/01/1900", Dr.Item("Fecha1Cont"))

            ComboDerechoIndem.Text = IIf(System.DBNull.Value.Equals(Dr.Item("DerechoIndem")) = True, "", Dr.Item("DerechoIndem"))


            TxtCausal.Text = IIf(System.DBNull.Value.Equals(Dr.Item("Causal")) = True, "", Dr.Item("Causal"))
            TxtJustifica.Text = IIf(System.DBNull.Value.Equals(Dr.Item("Justifica")) = True, "", Dr.Item("Justifica"))

            ' Most null columns become empty boxes, but MesesIndem, HabImpo, DiasIndPlazoFijo,
            ' ValorIndemnizacion and Diasapagar become "0". grabarFiniquito later saves the empty
            ' boxes back as 0 through its IsNumeric checks.
            txtAnosIndem.Text = IIf(System.DBNull.Value.Equals(Dr.Item("AnosIndem")) = True, "", Dr.Item("AnosIndem"))

            TxtMesesIndem.Text = IIf(System.DBNull.Value.Equals(Dr.Item("MesesIndem")) = True, "0", Dr.Item("MesesIndem"))

            TxtDiasVacCorriF.Text = IIf(System.DBNull.Value.Equals(Dr.Item("DiasVacCorri")) = True, "", Dr.Item("DiasVacCorri"))
            txtDiasVacHabf.Text = IIf(System.DBNull.Value.Equals(Dr.Item("DiasVacHab")) = True, "", Dr.Item("DiasVacHab"))
            ' This is the same branch as in grabarFiniquito. The combo must already hold its value
            ' before this method runs, because the row does not set it here.
            If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
                TxtHaberIndem.Text = IIf(System.DBNull.Value.Equals(Dr.Item("HabImpo")) = True, "0", Dr.Item("HabImpo"))
                txtDiasIndem.Text = IIf(System.DBNull.Value.Equals(Dr.Item("DiasIndPlazoFijo")) = True, "0", Dr.Item("DiasIndPlazoFijo"))
            Else
                TxtHabImpo.Text = IIf(System.DBNull.Value.Equals(Dr.Item("HabImpo")) = True, "0", Dr.Item("HabImpo"))
            End If

            TxtHabImpoSGrat.Text = IIf(System.DBNull.Value.Equals(Dr.Item("HabImpoSGrat")) = True, "", Dr.Item("HabImpoSGrat"))

            If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
                TxtValorIndemnizacionObraoFaena.Text = IIf(System.DBNull.Value.Equals(Dr.Item("ValorIndemnizacion")) = True, "0", Dr.Item("ValorIndemnizacion"))
            Else
                TxtValorIndemnizacion.Text = IIf(System.DBNull.Value.Equals(Dr.Item("ValorIndemnizacion")) = True, "0", Dr.Item("ValorIndemnizacion"))
            End If
            TxtValorVacaciones.Text = IIf(System.DBNull.Value.Equals(Dr.Item("ValorVacaciones")) = True, "", Dr.Item("ValorVacaciones"))
            txttotalfiniquito.Text = IIf(System.DBNull.Value.Equals(Dr.Item("ValorTotal")) = True, "", Dr.Item("ValorTotal"))
            txtDiasPagar.Text = IIf(System.DBNull.Value.Equals(Dr.Item("Diasapagar")) = True, "0", Dr.Item("Diasapagar"))

            ' The null case becomes "", which fails the comparison and leaves the box unticked.
            If IIf(System.DBNull.Value.Equals(Dr.Item("Finiquito")) = True, "", Dr.Item("Finiquito")) = "Si" Then
                Cheqfiniquito.Checked = True
            Else
                Cheqfiniquito.Checked = False
            End If


            ' Formatting runs only after every box is filled, and only on numeric text, so empty
            ' values stay empty. Day counts use "N2": 15.5 shows as 15.50, with the current
            ' culture's separators.
            If IsNumeric(TxtDiasVacCorriF.Text) = True Then
                TxtDiasVacCorriF.Text = CDbl(TxtDiasVacCorriF.Text).ToString("N2")
            End If

            If IsNumeric(txtDiasVacHabf.Text) = True Then
                txtDiasVacHabf.Text = CDbl(txtDiasVacHabf.Text).ToString("N2")
            End If


            If IsNumeric(txtDiasPagar.Text) = True Then
                txtDiasPagar.Text = CDbl(txtDiasPagar.Text).ToString("N2")
            End If

            ' Amounts use "N0", which rounds to whole units and adds group separators: 1234567.8
            ' shows as 1,234,568 in a culture that groups with commas.
            If IsNumeric(TxtHabImpo.Text) = True Then
                TxtHabImpo.Text = CDbl(TxtHabImpo.Text).ToString("N0")
            End If

            If IsNumeric(TxtHabImpoSGrat.Text) = True Then
                TxtHabImpoSGrat.Text = CDbl(TxtHabImpoSGrat.Text).ToString("N0")
            End If

            If IsNumeric(TxtValorIndemnizacion.Text) = True Then
                TxtValorIndemnizacion.Text = CDbl(TxtValorIndemnizacion.Text).ToString("N0")
            End If
            If IsNumeric(TxtValorVacaciones.Text) = True Then
                TxtValorVacaciones.Text = CDbl(TxtValorVacaciones.Text).ToString("N0")
            End If

            If IsNumeric(txttotalfiniquito.Text) = True Then
                txttotalfiniquito.Text = CDbl(txttotalfiniquito.Text).ToString("N0")
            End If

            If IsNumeric(TxtHaberIndem.Text) = True Then
                TxtHaberIndem.Text = CDbl(TxtHaberIndem.Text).ToString("N0")
            End If
        End If
        ' The reader is closed first, so Conn is free when Cierra_Coneccion runs.
        Dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub calcular_Finiquito()


    End Sub


End Class
