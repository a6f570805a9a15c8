' Posts the treasury rows ticked in DGVTesoVI as balanced pairs of detail lines under the movement
' header whose id is in TxtIdMovto. For each ticked row, the click handler puts per-row values
' into form-level Y* fields and calls the detail-saving procedure twice, debit first and then
' credit. It then links the source payment detail to the new detail id and, if the service_api
' option is on, calls a web service. The other members fill the debit and credit account boxes in
' one of three ways: from the year's parameter record, from picker dialogs that return results
' through the shared VELTEVIK_varstr1/VELTEVIK_varstr2, or from a typed correlative. Each database
' step opens the shared Conn with Abre_Coneccion and closes it with Cierra_Coneccion.
Imports Infragistics.Win
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport


Partial Public Class FormEContPagoM4
    Inherits Form

    ''' <summary>
    ''' Works in two passes over the grid. The first only proves that at least one SelT box is
    ''' ticked, and the second posts every ticked row. The header and account checks sit inside the
    ''' second loop, so they stop the click at the first ticked row, before anything is written, and
    ''' the refresh calls at the end are skipped.
    ''' </summary>
    Private Sub ButtomInsertarSelVI_Click_1(sender As Object, e As EventArgs) Handles ButtomInsertarSelVI.Click

        ' An empty grid is reported here, so the selection scan below never runs on zero rows.
        If DGVTesoVI.Rows.Count = 0 Then
            MsgBox("No existen Filas Seleccionadas")
            Exit Sub
        End If

        Dim querys As Boolean = False
        ' Stops at the first ticked row. querys only records that one exists, not how many.
        For Each row As DataGridViewRow In DGVTesoVI.Rows

            ' Si la fila tiene el check verde
            Dim esChecked As Boolean = Convert.ToBoolean(row.Cells("SelT").Value)

            If esChecked Then

                querys = True

                Exit For

            End If

        Next

        ' No ticked row means there is nothing to post, so the click ends without touching the
        ' database.
        If querys = False Then

            MsgBox("Debe Marcar las Filas a Seleccionar")
            Exit Sub

        End If


        '//////////////////////////////////////////////// 
        For Each row As DataGridViewRow In DGVTesoVI.Rows

            ' Si la fila tiene el check verde
            Dim esChecked As Boolean = Convert.ToBoolean(row.Cells("SelT").Value)

            Dim xTipoMovT As String = ""
            Dim xNroMovT As String = ""
            Dim xTipMov As String = ""

            If esChecked Then

                ' Val returns 0 for blank or non-numeric text, so a header that has not been saved
                ' yet blocks posting. Every detail line needs this id as @idmovto.
                If (Val(TxtIdMovto.Text) = 0) Then


                    MsgBox("Debe crear y grabar encabezado del movimiento. Luego crear detalle")
                    Exit Sub


                End If

                ' The check reads the combo Text, but the account codes actually posted come from
                ' SelectedValue.
                If CbCuentaDebeVI.Text = "" Or CbCuentahABERVI.Text = "" Then
                    MsgBox("Debe seleccionar Cuentas Debe y Haber")

                    Exit Sub
                End If

                Try

                    ' Chooses how the two lines are described. For "Ingreso", both lines use
                    ' document type "Ant_Cliente" and NroAdmin as the number. The debit gloss
                    ' names the UF amount, the property and the client, and the credit gloss names
                    ' the bank document. Any other TipoMovT, "Reverso" included, swaps these: the
                    ' debit gets the bank-document gloss and an empty cresultado, and the credit
                    ' uses the row's own TipoDocT and NumDoc with a client/project gloss.
                    If row.Cells("TipoMovT").Value.ToString = "Ingreso" Then

                        yCuentadEBE = CbCuentaDebeVI.SelectedValue
                        yClasificadorDebe = ""
                        YTipoDocBebe = "Ant_Cliente"
                        YNroDocDebe = Val(row.Cells("NroAdmin").Value.ToString)
                        YfechaDocDebe = row.Cells("FechaT").Value.ToString
                        ' Only this date has its dashes turned into slashes. Every other date is
                        ' sent as the cell text. @fechavence is VarChar(10), so the text must fit
                        ' in 10 characters.
                        YfechaVctoDebe = row.Cells("FVcto").Value.ToString.Replace("-", "/")

                        YIdLibroCabezaDebe = 0
                        YIdperDebe = Val(row.Cells("IdperT").Value)

                        YrutDebe = row.Cells("RutT").Value.ToString
                        YcresultadoDebe = row.Cells("CresultadoT").Value
                        ' @glosa is declared VarChar(50), and SqlClient cuts input strings down to
                        ' a parameter's declared Size. Long concatenated glosses like this one
                        ' therefore arrive shortened.
                        YglosaDebe = row.Cells("GlosaT").Value.ToString + " Monto: " + row.Cells("MontoUF").Value.ToString + ", Inmueble: " + row.Cells("Ubicacion").Value.ToString + ", Cliente: " + row.Cells("RazonSocial").Value.ToString
                        Ymontodebe = row.Cells("Monto").Value.ToString
                        ' The treasury id is sent as @IdLibroRef only on the debit line. The
                        ' credit command below passes a literal 0.
                        YIdLibroRefDebe = Val(row.Cells("IdTesoreria").Value.ToString)


                        yCuentah = CbCuentahABERVI.SelectedValue
                        yClasificadorh = ""
                        YTipoDoch = "Ant_Cliente"
                        YNroDoch = Val(row.Cells("NroAdmin").Value.ToString)


                        YfechaDoch = row.Cells("FechaT").Value.ToString
                        YfechaVctoh = row.Cells("FVcto").Value.ToString

                        YIdLibroCabezah = 0
                        YIdperh = Val(row.Cells("IdperT").Value)
                        Yruth = row.Cells("RutT").Value.ToString

                        Ycresultadoh = row.Cells("CresultadoT").Value
                        Yglosah = row.Cells("GlosaT").Value.ToString + "/" + row.Cells("TipoDocT").Value.ToString + ":" + row.Cells("NumDoc").Value.ToString + "/" + row.Cells("BancoDoc").Value.ToString

                        Ymontoh = row.Cells("Monto").Value.ToString
                        YIdLibroRefh = Val(row.Cells("IdTesoreria").Value.ToString)
                    Else


                        yCuentadEBE = CbCuentaDebeVI.SelectedValue
                        yClasificadorDebe = ""
                        YTipoDocBebe = "Ant_Cliente"
                        YNroDocDebe = Val(row.Cells("NroAdmin").Value.ToString)
                        YfechaDocDebe = row.Cells("FechaT").Value.ToString
                        YfechaVctoDebe = row.Cells("FVcto").Value.ToString
                        YIdLibroCabezaDebe = 0
                        YIdperDebe = Val(row.Cells("IdperT").Value)

                        YrutDebe = row.Cells("RutT").Value.ToString
                        YcresultadoDebe = ""
                        YglosaDebe = row.Cells("GlosaT").Value.ToString + "/" + row.Cells("TipoDocT").Value.ToString + ":" + row.Cells("NumDoc").Value.ToString + "/" + row.Cells("BancoDoc").Value.ToString

                        Ymontodebe = row.Cells("Monto").Value.ToString
                        YIdLibroRefDebe = Val(row.Cells("IdTesoreria").Value.ToString)


                        yCuentah = CbCuentahABERVI.SelectedValue
                        yClasificadorh = ""
                        YTipoDoch = row.Cells("TipoDocT").Value.ToString
                        YNroDoch = Val(row.Cells("NumDoc").Value.ToString)
                        YfechaDoch = row.Cells("FechaT").Value.ToString
                        YfechaVctoh = row.Cells("FVcto").Value.ToString
                        YIdLibroCabezah = 0
                        YIdperh = Val(row.Cells("IdperT").Value)
                        Yruth = row.Cells("RutT").Value.ToString
                        Ycresultadoh = row.Cells("CresultadoT").Value
                        Yglosah = row.Cells("GlosaT").Value.ToString + "Cliente N° Admin:" + row.Cells("NroAdmin").Value.ToString + ", Proyecto:" + row.Cells("CodProy").Value.ToString
                        Ymontoh = row.Cells("Monto").Value.ToString
                        YIdLibroRefh = Val(row.Cells("IdTesoreria").Value.ToString)
                    End If


                    ' DEBE -----------

                    xTipoMovT = row.Cells("TipoMovT").Value.ToString
                    xNroMovT = row.Cells("NroMovtoT").Value.ToString
                    ' "Reverso" maps to "2" and every other movement type maps to "1". This flag
                    ' is sent only to the web-service call further down.
                    xTipMov = IIf(xTipoMovT = "Reverso", "2", "1")

                    Abre_Coneccion(False)
                    ' Debit line: @IdMovtoDet 0 with an output @IdMovtoDetAct, @debe carries the
                    ' amount and @haber is 0. The credit call below mirrors it with the same
                    ' amount on @haber, so each row posts a balanced pair.
                    Dim cmdAD As New SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
                    cmdAD.CommandType = CommandType.StoredProcedure
                    Dim Parametro3 As New SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
                    Parametro3.Value = 0
                    cmdAD.Parameters.Add(Parametro3)
                    Dim ParametroAca3 As New SqlParameter("@idmovto", SqlDbType.BigInt)
                    ParametroAca3.Value = Val(TxtIdMovto.Text)
                    cmdAD.Parameters.Add(ParametroAca3)
                    Dim ParametroAca4 As New SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
                    ParametroAca4.Value = yCuentadEBE
                    cmdAD.Parameters.Add(ParametroAca4)
                    Dim ParametroAcaClasif3 As New SqlParameter("@clasificador", SqlDbType.VarChar, 20)
                    ParametroAcaClasif3.Value = yClasificadorDebe
                    cmdAD.Parameters.Add(ParametroAcaClasif3)
                    Dim ParametroTipoDoc2 As New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
                    ParametroTipoDoc2.Value = YTipoDocBebe
                    cmdAD.Parameters.Add(ParametroTipoDoc2)
                    Dim ParametroNrodoc2 As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    ParametroNrodoc2.Value = YNroDocDebe
                    cmdAD.Parameters.Add(ParametroNrodoc2)
                    Dim ParametroFDoc2 As New SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
                    ParametroFDoc2.Value = YfechaDocDebe
                    cmdAD.Parameters.Add(ParametroFDoc2)
                    Dim ParametroFDoc2V As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
                    ParametroFDoc2V.Value = YfechaVctoDebe
                    cmdAD.Parameters.Add(ParametroFDoc2V)
                    Dim ParametroIdLib2 As New SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
                    ParametroIdLib2.Value = YIdLibroCabezaDebe
                    cmdAD.Parameters.Add(ParametroIdLib2)
                    Dim ParametroIdRef2 As New SqlParameter("@idper", SqlDbType.BigInt)
                    ParametroIdRef2.Value = YIdperDebe
                    cmdAD.Parameters.Add(ParametroIdRef2)
                    Dim ParametroIdRefrut2 As New SqlParameter("@rut", SqlDbType.VarChar, 30)
                    ParametroIdRefrut2.Value = YrutDebe
                    cmdAD.Parameters.Add(ParametroIdRefrut2)
                    Dim ParametroCresul3 As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
                    ParametroCresul3.Value = YcresultadoDebe
                    cmdAD.Parameters.Add(ParametroCresul3)
                    Dim ParametroGlosa3 As New SqlParameter("@glosa", SqlDbType.VarChar, 50)
                    ParametroGlosa3.Value = YglosaDebe
                    cmdAD.Parameters.Add(ParametroGlosa3)
                    Dim ParametroDebe3 As New SqlParameter("@debe", SqlDbType.Money)
                    ' Ymontodebe holds the cell text, and SqlClient converts it to Money when the
                    ' command runs.
                    ParametroDebe3.Value = Ymontodebe
                    cmdAD.Parameters.Add(ParametroDebe3)
                    Dim ParametroHaber3 As New SqlParameter("@haber", SqlDbType.Money)
                    ParametroHaber3.Value = 0
                    cmdAD.Parameters.Add(ParametroHaber3)
                    Dim ParametroRefId4 As New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
                    ParametroRefId4.Value = YIdLibroRefDebe
                    cmdAD.Parameters.Add(ParametroRefId4)

                    Dim Parametro4Act As New SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt)
                    Parametro4Act.Direction = ParameterDirection.Output
                    cmdAD.Parameters.Add(Parametro4Act)
                    ' ExecuteNonQuery fills the output parameter before it returns.
                    cmdAD.ExecuteNonQuery()

                    ' The output value stays on the parameter object after the connection is
                    ' closed, so reading it afterwards still works.
                    Cierra_Coneccion()

                    ' Keeps the debit detail id. This is the value later passed as @idmovtodet.
                    xidmovtodet = Parametro4Act.Value

                    ' AHORA HABER 

                    Abre_Coneccion(False)
                    ' Credit line: same procedure and header id, now with the credit account,
                    ' @debe 0 and the amount in @haber.
                    Dim cmdAD2 As New SqlCommand("TORVEREX_contmovtodetalle_Grabar", Conn)
                    cmdAD2.CommandType = CommandType.StoredProcedure
                    Dim Parametroh3 As New SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
                    Parametroh3.Value = 0
                    cmdAD2.Parameters.Add(Parametroh3)
                    Dim ParametroAcah3 As New SqlParameter("@idmovto", SqlDbType.BigInt)
                    ParametroAcah3.Value = Val(TxtIdMovto.Text)
                    cmdAD2.Parameters.Add(ParametroAcah3)
                    Dim ParametroAcah4 As New SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
                    ParametroAcah4.Value = yCuentah
                    cmdAD2.Parameters.Add(ParametroAcah4)
                    Dim ParametroAcahClasif3 As New SqlParameter("@clasificador", SqlDbType.VarChar, 20)
                    ParametroAcahClasif3.Value = yClasificadorh
                    cmdAD2.Parameters.Add(ParametroAcahClasif3)
                    Dim ParametroTipoDoch2 As New SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
                    ParametroTipoDoch2.Value = YTipoDoch
                    cmdAD2.Parameters.Add(ParametroTipoDoch2)
                    Dim ParametroNrodoch2 As New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    ParametroNrodoch2.Value = YNroDoch
                    cmdAD2.Parameters.Add(ParametroNrodoch2)
                    Dim ParametroFDoch2 As New SqlParameter("@fechadoc", SqlDbType.VarChar, 10)
                    ParametroFDoch2.Value = YfechaDoch
                    cmdAD2.Parameters.Add(ParametroFDoch2)
                    Dim ParametroFDoch2V As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
                    ParametroFDoch2V.Value = YfechaVctoh
                    cmdAD2.Parameters.Add(ParametroFDoch2V)
                    Dim ParametroIdLibh2 As New SqlParameter("@idlibrocabeza", SqlDbType.BigInt)
                    ParametroIdLibh2.Value = YIdLibroCabezah
                    cmdAD2.Parameters.Add(ParametroIdLibh2)
                    Dim ParametroIdPerh2 As New SqlParameter("@idper", SqlDbType.BigInt)
                    ParametroIdPerh2.Value = Val(YIdperh)
                    cmdAD2.Parameters.Add(ParametroIdPerh2)
                    Dim ParametroIdrutH2 As New SqlParameter("@rut", SqlDbType.VarChar, 30)
                    ParametroIdrutH2.Value = Yruth
                    cmdAD2.Parameters.Add(ParametroIdrutH2)
                    Dim ParametroCresulh4 As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
                    ParametroCresulh4.Value = Ycresultadoh
                    cmdAD2.Parameters.Add(ParametroCresulh4)
                    Dim ParametroGlosah4 As New SqlParameter("@glosa", SqlDbType.VarChar, 50)
                    ParametroGlosah4.Value = Yglosah
                    cmdAD2.Parameters.Add(ParametroGlosah4)
                    Dim ParametroDebeh3 As New SqlParameter("@debe", SqlDbType.Money)
                    ParametroDebeh3.Value = 0
                    cmdAD2.Parameters.Add(ParametroDebeh3)
                    Dim ParametroHaberh3 As New SqlParameter("@haber", SqlDbType.Money)
                    ParametroHaberh3.Value = Ymontoh
                    cmdAD2.Parameters.Add(ParametroHaberh3)
                    Dim ParametroRehId5 As New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
                    ParametroRehId5.Value = 0
                    cmdAD2.Parameters.Add(ParametroRehId5)

                    Dim Parametroh4Act As New SqlParameter("@IdMovtoDetAct", SqlDbType.BigInt)
                    Parametroh4Act.Direction = ParameterDirection.Output
                    cmdAD2.Parameters.Add(Parametroh4Act)

                    cmdAD2.ExecuteReader()
                    Cierra_Coneccion()

                    ' Reads the debit command's output again, so the payment detail is linked to
                    ' the debit line's id.
                    xidmovtodet = Parametro4Act.Value

                    ' Identifies the source payment detail that gets marked with the new detail
                    ' id.
                    xIdDetPago = row.Cells("IdDetPago").Value.ToString

                    Abre_Coneccion(False)

                    Dim cmd As SqlCommand = New SqlCommand()
                    ' String.Format has no arguments here, so the text passes through unchanged
                    ' and the values travel as named parameters. This step runs only after both
                    ' lines are saved. If either save throws, control jumps to Catch and the
                    ' payment stays unmarked.
                    cmd.CommandText = String.Format("exec TORVEREX_VITesoreriaDetPago_CambiaEstado @cliente,@empresa,@iddetpago,@idmovtodet")
                    cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
                    cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
                    cmd.Parameters.AddWithValue("@iddetpago", xIdDetPago)
                    cmd.Parameters.AddWithValue("@idmovtodet", xidmovtodet)
                    cmd.Connection = Conn
                    cmd.ExecuteNonQuery()
                    Cierra_Coneccion()

                    ' The option is read again for every ticked row.
                    If Lee_Opciones("service_api") = True Then

                        ' Scans all of ArrayPago and makes one call for each entry equal to the
                        ' row's NroMovtoT, so a number listed twice is sent twice. The returned
                        ' code is not checked.
                        For h As Integer = 0 To UBound(ArrayPago)

                            If (xNroMovT = ArrayPago(h)) Then

                                Dim coderror As String
                                coderror = GetWsDataPlanOK_MarcaPagos(VELTEVIK_Cliente, VELTEVIK_Empresa, ArrayPago(h), xTipMov)

                            End If

                        Next

                    End If

                Catch ex As Exception
                    ' A failure affects only this row: the connection is closed, the error shown,
                    ' xidmovtodet reset to 0, and the loop goes on. Rows already posted stay
                    ' posted. A failure after the debit insert leaves that debit line without its
                    ' credit.
                    Cierra_Coneccion()

                    MsgBox(ex.ToString)
                    xidmovtodet = 0
                End Try

            End If ' de si row seleccionado

        Next


        ' Refreshes totals and both grids once, after every ticked row has been handled, whether
        ' or not some of them failed.
        Suma()
        Llena_Campos()
        Buscar()
        BuscarTesoreriaVI()

    End Sub

    ''' <summary>
    ''' Fills the debit account boxes with the client-advance account from the parameter record for
    ''' the year in TxtAno. If no record exists for that year, one is created with blank values and
    ''' the code box ends up empty.
    ''' </summary>
    Private Sub Llena_Parametro_TesoreriaVI()

        Dim da As New DataSet()

        Abre_Coneccion(False)
        ' carga cuenta 
        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_contparametros_Editar @cliente,@empresa,@ano")
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@ano", Me.TxtAno.Text)
        cmd.Connection = Conn

        Dim reader As SqlDataReader
        reader = cmd.ExecuteReader
        Dim ctabebeanticipo As String
        If reader.Read Then

            ' DBNull becomes "", so a parameter record with no advance account follows the same
            ' path as a blank one.
            ctabebeanticipo = IIf(System.DBNull.Value.Equals(reader("CuentaAnticipoCliente")), "", reader("CuentaAnticipoCliente"))
        Else 'SI NO ENCONTRO, ES NUEVO
            ' The reader is closed before cmd2 runs because one connection cannot run a second
            ' command while a reader is open on it.
            reader.Close()

            Dim cmd2 As SqlCommand
            cmd2 = New SqlCommand
            ' Creates the year's parameter record with every other column set to an empty string.
            cmd2.CommandText = String.Format("exec TORVEREX_contparametros_Grabar @cliente,@empresa,@ano,'','','','','','','','','','','','','','',''")
            cmd2.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd2.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd2.Parameters.AddWithValue("@ano", Me.TxtAno.Text)


            cmd2.Connection = Conn
            cmd2.ExecuteReader()

        End If
        reader.Close()
        Cierra_Coneccion()
        Dim Nomcuenta As String

        ' The account name is looked up only when a code was found. An empty code skips the plan
        ' query.
        If Not ctabebeanticipo = "" Then

            'ahora lee datos
            Abre_Coneccion(False)
            Dim comm As New SqlCommand
            comm.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @cliente,@empresa,@ano,@cuenta")
            comm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            comm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            ' The account name is read from the plan for TxtAno.
            comm.Parameters.AddWithValue("@ano", Me.TxtAno.Text)
            comm.Parameters.AddWithValue("@cuenta", ctabebeanticipo)
            comm.Connection = Conn
            Dim reader2 As SqlDataReader
            reader2 = comm.ExecuteReader
            ' On a match, the name and widctacont come from the plan. Without one, TxtNombreCuenta
            ' is cleared and widctacont set to 0.
            If reader2.Read Then
                Nomcuenta = IIf(System.DBNull.Value.Equals(reader2("Nombre")), "", reader2("Nombre"))
                widctacont = IIf(System.DBNull.Value.Equals(reader2("idctacont")), "", reader2("idctacont"))
            Else
                Me.TxtNombreCuenta.Text = ""
                widctacont = 0
            End If
            reader2.Close()

            Cierra_Coneccion()

        End If

        ' The code box always receives the parameter value, even when it is empty.
        Me.TxtCtaDeBeVI.Text = ctabebeanticipo
        Me.TxtNombreCtaBebeVI.Text = Nomcuenta

    End Sub

    ''' <summary>
    ''' Results come back through the shared VELTEVIK_varstr1 (code) and VELTEVIK_varstr2 (name). Clearing
    ''' them first means closing the picker without a choice blanks both boxes.
    ''' </summary>
    Private Sub ButtonAyudaCuentaDebeVI_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaDebeVI.Click
        Dim Formulario As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()
        Me.TxtCtaDeBeVI.Text = VELTEVIK_varstr1
        Me.TxtNombreCtaBebeVI.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Same pattern as the debit picker, but the result fills the credit boxes. Values are cleared
    ''' first, so cancelling blanks both credit boxes.
    ''' </summary>
    Private Sub ButtonAyudaCuentaHaberVI_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaHaberVI.Click
        Dim Formulario As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()
        Me.TxtCtaHaberVI.Text = VELTEVIK_varstr1
        Me.TxtNombreCtaHaberVI.Text = VELTEVIK_varstr2
    End Sub


    ''' <summary>
    ''' Same clear/show/read-back pattern using the FormBCuentasContables picker, writing to the
    ''' debit boxes.
    ''' </summary>
    Private Sub ButtonAyudaCuentaADebeVI_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaADebeVI.Click
        Dim Formulario As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()
        Me.TxtCtaDeBeVI.Text = VELTEVIK_varstr1
        Me.TxtNombreCtaBebeVI.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' FormBCuentasContables variant for the credit boxes. Closing without a choice blanks them.
    ''' </summary>
    Private Sub ButtonAyudaCuentaAHaberVI_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaAHaberVI.Click
        Dim Formulario As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()
        Me.TxtCtaHaberVI.Text = VELTEVIK_varstr1
        Me.TxtNombreCtaHaberVI.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Looks up an account by its correlative number when the box loses focus. A blank or zero
    ''' entry is ignored and leaves the boxes as they were. The year comes from VELTEVIK_Fecha, not
    ''' from TxtAno as in Llena_Parametro_TesoreriaVI.
    ''' </summary>
    Private Sub txtCorrDebeVI_LostFocus(sender As Object, e As EventArgs) Handles txtCorrDebeVI.LostFocus
        If Val(txtCorrDebeVI.Text) = 0 Then
            Exit Sub
        End If

        Abre_Coneccion(False)
        Dim comm As New SqlCommand
        comm.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @cliente,@empresa,@ano,@correlativo")
        comm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        comm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        comm.Parameters.AddWithValue("@ano", Year(VELTEVIK_Fecha))
        comm.Parameters.AddWithValue("@correlativo", Me.txtCorrDebeVI.Text)
        comm.Connection = Conn
        Dim reader As SqlDataReader
        reader = comm.ExecuteReader
        ' A match fills the name, code and widctacont. No match clears both boxes and sets
        ' widctacont to 0, so a wrong correlative never leaves a stale account shown.
        If reader.Read Then

            Me.TxtNombreCtaBebeVI.Text = IIf(System.DBNull.Value.Equals(reader("Nombre")), "", reader("Nombre"))
            Me.TxtCtaDeBeVI.Text = IIf(System.DBNull.Value.Equals(reader("Cuenta")), "", reader("Cuenta"))
            widctacont = IIf(System.DBNull.Value.Equals(reader("idctacont")), "", reader("idctacont"))
        Else
            Me.TxtNombreCtaBebeVI.Text = ""
            Me.TxtCtaDeBeVI.Text = ""
            widctacont = 0
        End If
        reader.Close()

        Cierra_Coneccion()
    End Sub


End Class
