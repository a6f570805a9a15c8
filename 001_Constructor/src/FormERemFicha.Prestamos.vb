' Manages loan records for the file number in TxtNficha, prints a vacation certificate, and
' recomputes averaged pay bases when entry fields lose focus. Loan rows move from the DGVPrestamos
' grid into the panel's text boxes and back to the database through stored procedures. Each call
' is bracketed by Abre_Coneccion and Cierra_Coneccion on the shared Conn. TxtID and IdFichaPago
' carry state between the handlers: New zeroes them, Edit fills them from the database, and Save
' picks insert or update from TxtID. Option Compare Text makes string tests below, such as the
' client and report-type checks, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prepares the panel for a new loan. Zeroing TxtID is what later sends Save to the insert
    ''' path, and IdFichaPago is reset so a value loaded by an earlier Edit is not carried along.
    ''' </summary>
    Private Sub ButtonPrestamoNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrestamoNuevo.Click
        PanelNuevoPrestamo.Visible = True
        TxtID.Text = 0
        TxtDetalle.Text = ""
        TxtCodVar.Text = ""
        TxtNCuota.Text = 0
        TxtMontoTotal.Text = 0
        Label1Periodo.Visible = True
        Combo1ano.Visible = True

        Combo1mes.Visible = True
        Combo1ano.Enabled = True
        Combo1mes.Enabled = True

        ' In new mode the installment field is editable and holds the number of installments. Edit
        ' relabels it as the installment number and locks it.
        TxtNCuota.ReadOnly = False

        Label162.Text = "N°de Cuotas"

        Label1Periodo.Text = "1°Periodo"
        IdFichaPago = 0
    End Sub

    Private Sub ButtonPrestamoEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrestamoEditar.Click
        ' A grid cell must be current and selected, or only a message is shown and the panel stays
        ' hidden.
        If Not IsNothing(DGVPrestamos.CurrentCell) Then
            If DGVPrestamos.CurrentCell.Selected Then
                PanelNuevoPrestamo.Visible = True


                ' The period combos come from the grid row's Mes1 and Ano1 cells. Every other
                ' field is reloaded from the database below.
                Combo1mes.Text = DGVPrestamos.CurrentRow.Cells("Mes1").Value.ToString
                Combo1ano.Text = DGVPrestamos.CurrentRow.Cells("Ano1").Value.ToString

                Label1Periodo.Visible = False
                Combo1ano.Visible = True

                Combo1mes.Visible = True
                Combo1ano.Enabled = True
                Combo1mes.Enabled = True
                ' The installment number is locked in edit mode, but Save still sends whatever it
                ' holds.
                TxtNCuota.ReadOnly = True

                ' Label1Periodo ends visible, relabelled as this row's own period rather than the
                ' first one.
                Label1Periodo.Visible = True

                Label162.Text = "Cuota Nº"
                Label1Periodo.Text = "Periodo"

                Dim marcaSQL As SqlCommand
                Dim dr As SqlDataReader
                Dim dt As New DataSet

                Abre_Coneccion(False)
                marcaSQL = New SqlCommand
                ' The row's ID1 value goes through Val, so an empty or non-numeric cell becomes 0
                ' and the procedure is asked for record 0.
                marcaSQL.CommandText = (String.Format("exec TORVEREX_RemPrestamos_Editar " & Val(DGVPrestamos.Item("ID1", DGVPrestamos.CurrentCell.RowIndex).Value)))
                marcaSQL.Connection = Conn
                dr = marcaSQL.ExecuteReader()

                ' If no row comes back, the text boxes keep whatever they held before, so TxtID
                ' may stay 0 and Save would insert rather than update. Null columns become an
                ' empty string, or 0 for IdFichaPago.
                If dr.Read Then
                    TxtID.Text = IIf(System.DBNull.Value.Equals(dr("ID")), "", dr("ID"))
                    TxtDetalle.Text = IIf(System.DBNull.Value.Equals(dr("detalle")), "", dr("detalle"))
                    TxtCodVar.Text = IIf(System.DBNull.Value.Equals(dr("CODVAR")), "", dr("CODVAR"))
                    TxtNCuota.Text = IIf(System.DBNull.Value.Equals(dr("Ncuota")), "", dr("Ncuota"))
                    TxtMontoTotal.Text = IIf(System.DBNull.Value.Equals(dr("MontoTotal")), "", dr("Montototal"))
                    ' IdFichaPago is kept in the form-level field so GrabarPrestamoUNO can send it
                    ' back on update.
                    IdFichaPago = IIf(System.DBNull.Value.Equals(dr("IdFichaPago")), 0, dr("IdFichaPago"))
                End If
                dr.Close()
                Cierra_Coneccion()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonPrestamoBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrestamoBorrar.Click
        If Not IsNothing(DGVPrestamos.CurrentCell) Then
            If DGVPrestamos.CurrentCell.Selected Then

                ' Answering No leaves before any connection is opened.
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                Abre_Coneccion(False)
                Dim marcaSQL As New SqlCommand("TORVEREX_RemPrestamos_Eliminar", Conn)
                marcaSQL.CommandType = CommandType.StoredProcedure

                Dim parameter As New SqlParameter("@id", SqlDbType.BigInt)
                ' The raw ID1 cell value is passed as a BigInt parameter, not run through Val as
                ' Edit does.
                parameter.Value = DGVPrestamos.Item("ID1", DGVPrestamos.CurrentCell.RowIndex).Value

                marcaSQL.Parameters.Add(parameter)

                ' A failed delete only shows the exception text. The connection is still closed
                ' and the grid still reloaded, so the row stays listed if nothing was removed.
                Try
                    marcaSQL.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                BuscarPrestamos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Hides the panel without saving. The text boxes keep their contents until New or Edit
    ''' overwrites them.
    ''' </summary>
    Private Sub ButtonSalirPrestamo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirPrestamo.Click
        PanelNuevoPrestamo.Visible = False
    End Sub

    ''' <summary>
    ''' Inserts a new loan from the panel fields plus the shared client and company values, then
    ''' reloads the grid and hides the panel. TxtID is not updated here.
    ''' </summary>
    Private Sub GrabarPrestamo()
        Try
            Abre_Coneccion(False)

            Dim marcaSQL As New SqlCommand("TORVEREX_RemPrestamos_Nuevo", Conn)
            marcaSQL.CommandType = CommandType.StoredProcedure

            Dim parameter1 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            parameter1.Value = VELTEVIK_Cliente
            marcaSQL.Parameters.Add(parameter1)

            Dim parameter2 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            parameter2.Value = VELTEVIK_Empresa
            marcaSQL.Parameters.Add(parameter2)

            Dim parameter3 As New SqlParameter("@Nficha", SqlDbType.VarChar, 20)
            parameter3.Value = TxtNficha.Text
            marcaSQL.Parameters.Add(parameter3)

            Dim parameter4 As New SqlParameter("@CResultado", SqlDbType.VarChar, 20)
            parameter4.Value = TxtCresultado.Text
            marcaSQL.Parameters.Add(parameter4)

            Dim parameter5 As New SqlParameter("@Detalle", SqlDbType.VarChar, 100)
            ' Only the insert trims the detail text; the update path sends it as typed.
            parameter5.Value = TxtDetalle.Text.Trim
            marcaSQL.Parameters.Add(parameter5)

            Dim parameter6 As New SqlParameter("@CodVar", SqlDbType.VarChar, 5)
            parameter6.Value = TxtCodVar.Text
            marcaSQL.Parameters.Add(parameter6)

            Dim parameter7 As New SqlParameter("@Mes", SqlDbType.Int)
            ' Val turns an empty or non-numeric combo into 0, so month and year never throw here;
            ' they arrive as 0 instead.
            parameter7.Value = Val(Combo1mes.Text)
            marcaSQL.Parameters.Add(parameter7)

            Dim parameter8 As New SqlParameter("@Ano", SqlDbType.Int)
            parameter8.Value = Val(Combo1ano.Text)
            marcaSQL.Parameters.Add(parameter8)

            Dim parameter9 As New SqlParameter("@NCuota", SqlDbType.BigInt)
            parameter9.Value = Val(TxtNCuota.Text)
            marcaSQL.Parameters.Add(parameter9)

            Dim parameter10 As New SqlParameter("@montototal", SqlDbType.Money)
            ' CDbl throws on an empty or non-numeric total. Control then goes to the Catch, which
            ' shows the exception, and the procedure is never executed.
            parameter10.Value = CDbl(TxtMontoTotal.Text)
            marcaSQL.Parameters.Add(parameter10)

            marcaSQL.ExecuteReader()
            Cierra_Coneccion()

            ' The success message, grid reload and panel close only run when nothing above threw.
            MsgBox("Se ha grabado prestamo exitosamente.")

            BuscarPrestamos()

            PanelNuevoPrestamo.Visible = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the loan whose key is in TxtID. It sends the same fields as the insert, plus a paid
    ''' amount, a status and the IdFichaPago loaded by Edit.
    ''' </summary>
    Private Sub GrabarPrestamoUNO()
        Try
            Abre_Coneccion(False)

            Dim marcaSQL As New SqlCommand("TORVEREX_RemPrestamos_Grabar", Conn)
            marcaSQL.CommandType = CommandType.StoredProcedure

            Dim parameterconv As New SqlParameter("@ID", SqlDbType.BigInt)
            parameterconv.Value = Val(TxtID.Text)
            marcaSQL.Parameters.Add(parameterconv)

            Dim parameter1 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            parameter1.Value = VELTEVIK_Cliente
            marcaSQL.Parameters.Add(parameter1)

            Dim parameter2 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            parameter2.Value = VELTEVIK_Empresa
            marcaSQL.Parameters.Add(parameter2)

            Dim parameter3 As New SqlParameter("@Nficha", SqlDbType.VarChar, 20)
            parameter3.Value = TxtNficha.Text
            marcaSQL.Parameters.Add(parameter3)

            Dim parameter4 As New SqlParameter("@CResultado", SqlDbType.VarChar, 20)
            parameter4.Value = TxtCresultado.Text
            marcaSQL.Parameters.Add(parameter4)

            Dim parameter5 As New SqlParameter("@Detalle", SqlDbType.VarChar, 100)
            parameter5.Value = TxtDetalle.Text
            marcaSQL.Parameters.Add(parameter5)

            Dim parameter6 As New SqlParameter("@CodVar", SqlDbType.VarChar, 5)
            parameter6.Value = TxtCodVar.Text
            marcaSQL.Parameters.Add(parameter6)

            Dim parameter7 As New SqlParameter("@Mes", SqlDbType.Int)
            parameter7.Value = Val(Combo1mes.Text)
            marcaSQL.Parameters.Add(parameter7)

            Dim parameter8 As New SqlParameter("@Ano", SqlDbType.Int)
            parameter8.Value = Val(Combo1ano.Text)
            marcaSQL.Parameters.Add(parameter8)

            Dim parameter9 As New SqlParameter("@NCuota", SqlDbType.BigInt)
            parameter9.Value = Val(TxtNCuota.Text)
            marcaSQL.Parameters.Add(parameter9)

            Dim parameter10 As New SqlParameter("@montototal", SqlDbType.Money)
            parameter10.Value = CDbl(TxtMontoTotal.Text)
            marcaSQL.Parameters.Add(parameter10)

            ' Each save sends a paid amount of 0 and the status "Pendiente"; the panel has no
            ' field for either.
            Dim parameter11 As New SqlParameter("@Pagado", SqlDbType.Money)
            parameter11.Value = 0
            marcaSQL.Parameters.Add(parameter11)

            Dim parameter12 As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            parameter12.Value = "Pendiente"
            marcaSQL.Parameters.Add(parameter12)

            Dim parameter13 As New SqlParameter("@IdFichaPago", SqlDbType.BigInt)
            parameter13.Value = IdFichaPago
            marcaSQL.Parameters.Add(parameter13)

            Dim parameter14 As New SqlParameter("@IdAct", SqlDbType.BigInt)
            ' @IdAct is an output parameter whose value can only be read after the command has
            ' run, which is why TxtID is assigned right after ExecuteNonQuery.
            parameter14.Direction = ParameterDirection.Output
            marcaSQL.Parameters.Add(parameter14)

            marcaSQL.ExecuteNonQuery()
            ' TxtID takes the key the procedure reports, so a later Save updates that record.
            TxtID.Text = parameter14.Value
            Cierra_Coneccion()


            MsgBox("Se ha grabado prestamo exitosamente.")

            BuscarPrestamos()

            PanelNuevoPrestamo.Visible = False

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Chooses insert or update from the key in TxtID. New leaves "0", so Val gives 0 and
    ''' GrabarPrestamo runs. If Edit loaded, say, 57, Val gives 57 and GrabarPrestamoUNO runs. An
    ''' empty TxtID also gives 0 and inserts.
    ''' </summary>
    Private Sub ButtonGrabarPrestamo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarPrestamo.Click
        If Val(TxtID.Text) = 0 Then
            GrabarPrestamo()
        Else
            GrabarPrestamoUNO()
        End If
    End Sub


    ''' <summary>
    ''' Opens the pay-item picker as a modal dialog. The shared VELTEVIK_ values carry the action, year
    ''' and month into it. VELTEVIK_varstr2 is cleared first, so a code from an earlier pick is not
    ''' reused if the dialog sets nothing.
    ''' </summary>
    Private Sub ButtonAyudaCodVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCodVar.Click
        Dim Seleccion As New FormBRemVariables

        VELTEVIK_AccionActual = "Seleccionar"
        ' The picker receives the main period fields TxtAno and ComboMes, not the loan panel's
        ' Combo1ano and Combo1mes.
        VELTEVIK_LlaveActual2 = TxtAno.Text
        VELTEVIK_LlaveActual3 = ComboMes.Text

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""

        Seleccion.ShowDialog()

        ' Whatever the dialog left in VELTEVIK_varstr2 replaces the code, so closing without a
        ' pick empties TxtCodVar.
        TxtCodVar.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Prints the vacation certificate for the row selected in DGVVaca, using the report setup
    ''' configured for the current client and company.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim idVacacionesPro As Integer
        idVacacionesPro = 0

        If Not IsNothing(DGVVaca.CurrentCell) Then
            If DGVVaca.CurrentCell.Selected Then
                ' A value of 0 in IdVaca is treated below as a row that has not been saved yet.
                idVacacionesPro = DGVVaca.Item("IdVaca", DGVVaca.CurrentCell.RowIndex).Value
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        If idVacacionesPro = 0 Then
            MsgBox("Debe Grabar Datos para Imprimir Comprobante")
        Else
            Dim FormNuevo As Reporting

            FormNuevo = New Reporting(VELTEVIK_Cliente)

            ' For this one client, the report type is looked up per company. "R" prints through
            ' the Reporting form, and "C" renders a local Crystal report file.
            If VELTEVIK_Cliente = "Mirotor" Then

                ' Column 1 of the first returned row holds the type. The lookup runs again in the
                ' ElseIf, and any other value prints nothing.
                If FormNuevo.BuscaTipoReporte(VELTEVIK_Cliente, VELTEVIK_Empresa, "Rem_CertVacaciones_Mirotor").Rows(0)(1) = "R" Then
                    FormNuevo.InicializarServidor("Rem_CertVacaciones_Mirotor")

                    ' Each parameter is a three-item string list of name, value and a False flag,
                    ' collected into x for CargaParametros. The Integer id and the Boolean are
                    ' turned into strings when added.
                    Dim x As New ArrayList
                    Dim lista As List(Of String)

                    lista = New List(Of String)
                    lista.Add("empresa")
                    lista.Add(VELTEVIK_Empresa)
                    lista.Add(False)
                    x.Add(lista)

                    lista = New List(Of String)
                    lista.Add("idvaca")
                    lista.Add(idVacacionesPro)
                    lista.Add(False)
                    x.Add(lista)

                    lista = New List(Of String)
                    lista.Add("idficha")
                    lista.Add(Xidficha)
                    lista.Add(False)
                    x.Add(lista)

                    FormNuevo.CargaParametros(x)
                    FormNuevo.ShowDialog()
                ElseIf FormNuevo.BuscaTipoReporte(VELTEVIK_Cliente, VELTEVIK_Empresa, "Rem_CertVacaciones_Mirotor").Rows(0)(1) = "C" Then

                    Dim ReportDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                    Dim Formulario As New FormInformes


                    Try

                        ' The .rpt file is loaded from the configured report folder. A missing
                        ' file or a failed logon ends in the Catch, which shows only the message.
                        ReportDoc.Load(VELTEVIK_RutaInformes & "\Rem_CertVacaciones.rpt")
                        ReportDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                        Dim conex As New CrystalDecisions.Shared.ConnectionInfo
                        Dim tab As CrystalDecisions.CrystalReports.Engine.Table

                        ' Every table gets the configured server, database, user and password. Its
                        ' Location is rewritten to database.dbo.table, so the report reads from
                        ' the connected database rather than the one saved in the file.
                        For Each tab In ReportDoc.Database.Tables
                            conex.ServerName = VELTEVIK_Conn_ftp
                            conex.DatabaseName = VELTEVIK_Conn_bdatos
                            conex.UserID = VELTEVIK_Conn_usuario
                            conex.Password = VELTEVIK_Conn_clave
                            Dim logOnInfo As TableLogOnInfo = tab.LogOnInfo
                            logOnInfo.ConnectionInfo = conex
                            tab.ApplyLogOnInfo(logOnInfo)
                            tab.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                            tab.Location = VELTEVIK_Conn_bdatos & ".dbo." & tab.Name
                        Next

                        ReportDoc.SetParameterValue("@cliente", VELTEVIK_Cliente)
                        ReportDoc.SetParameterValue("@empresa", VELTEVIK_Empresa)
                        ReportDoc.SetParameterValue("@idvaca", idVacacionesPro)
                        ReportDoc.SetParameterValue("@idficha", Xidficha)
                        ' Only the date part of DtpVacProg is passed, so its time of day is
                        ' dropped.
                        ReportDoc.SetParameterValue("@emision", DtpVacProg.Value.Date)

                        Formulario.CrystalReportViewer1.ReportSource = ReportDoc

                        Formulario.ShowDialog()

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Else


                ' Other clients resolve the report by company alone, and the parameter names here
                ' are capitalized, unlike in the branch above.
                FormNuevo.BuscaReporte(VELTEVIK_Empresa, "Rem_CertVacaciones")


                Dim x As New ArrayList
                Dim lista As List(Of String)

                lista = New List(Of String)
                lista.Add("Empresa")
                lista.Add(VELTEVIK_Empresa)
                lista.Add(False)
                x.Add(lista)

                lista = New List(Of String)
                lista.Add("IdVaca")
                lista.Add(idVacacionesPro)
                lista.Add(False)
                x.Add(lista)


                lista = New List(Of String)
                lista.Add("IdFicha")
                lista.Add(Xidficha)
                lista.Add(False)
                x.Add(lista)

                FormNuevo.CargaParametros(x)
                FormNuevo.ShowDialog()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Averages TXT1 to TXT3 over the entries above zero, shows the result in TxtHabImpo as a whole
    ''' number, then runs calcula_Indem. Example: TXT1 = 600000, TXT2 read as 0, TXT3 = 300000 gives
    ''' contador 2 and (600000 + 0 + 300000) / 2 = 450000.
    ''' </summary>
    Private Sub TXT1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT1.LostFocus

        Dim contador As Integer
        contador = 0

        ' Nothing happens, not even calcula_Indem, unless the field that lost focus holds a
        ' number.
        If IsNumeric(TXT1.Text) Then

            ' With implicit conversion, the text is turned into a number for this comparison.
            If TXT1.Text > 0 Then
                contador = contador + 1
            End If

            If NumeroOCero(TXT2.Text) > 0 Then
                contador = contador + 1
            End If

            If NumeroOCero(TXT3.Text) > 0 Then
                contador = contador + 1
            End If

            ' When all three are zero, contador stays 0 and the base is set to 0 instead of
            ' dividing by zero.
            If contador > 0 Then
                TxtHabImpo.Text = ((CDbl(TXT1.Text) + NumeroOCero(TXT2.Text) + NumeroOCero(TXT3.Text)) / contador)

            Else
                TxtHabImpo.Text = 0
            End If

            ' N0 rounds to a whole number with the current culture's group separator; for example,
            ' 450000.6 shows as 450,001 in an English culture.
            If IsNumeric(TxtHabImpo.Text) Then
                TxtHabImpo.Text = CDbl(TxtHabImpo.Text).ToString("N0")
            End If

            calcula_Indem()
        End If
    End Sub

    ''' <summary>
    ''' Same averaging as TXT1_LostFocus, triggered from TXT2. The field that lost focus is read
    ''' with CDbl, and the other two through NumeroOCero.
    ''' </summary>
    Private Sub TXT2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT2.LostFocus

        Dim contador As Integer
        contador = 0

        If IsNumeric(TXT2.Text) Then

            If NumeroOCero(TXT1.Text) > 0 Then
                contador = contador + 1
            End If

            If TXT2.Text > 0 Then
                contador = contador + 1
            End If

            If NumeroOCero(TXT3.Text) > 0 Then
                contador = contador + 1
            End If

            If contador > 0 Then
                TxtHabImpo.Text = ((NumeroOCero(TXT1.Text) + CDbl(TXT2.Text) + NumeroOCero(TXT3.Text)) / contador)
            Else
                TxtHabImpo.Text = 0
            End If

            If IsNumeric(TxtHabImpo.Text) Then
                TxtHabImpo.Text = CDbl(TxtHabImpo.Text).ToString("N0")
            End If

            calcula_Indem()
        End If
    End Sub

    ''' <summary>
    ''' Same averaging, triggered from TXT3.
    ''' </summary>
    Private Sub TXT3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT3.LostFocus
        Dim contador As Integer
        contador = 0

        If IsNumeric(TXT3.Text) Then

            If NumeroOCero(TXT1.Text) > 0 Then
                contador = contador + 1
            End If

            If NumeroOCero(TXT2.Text) > 0 Then
                contador = contador + 1
            End If

            If TXT3.Text > 0 Then
                contador = contador + 1
            End If

            If contador > 0 Then
                TxtHabImpo.Text = ((NumeroOCero(TXT1.Text) + NumeroOCero(TXT2.Text) + CDbl(TXT3.Text)) / contador)
            Else
                TxtHabImpo.Text = 0
            End If

            If IsNumeric(TxtHabImpo.Text) Then
                TxtHabImpo.Text = CDbl(TxtHabImpo.Text).ToString("N0")
            End If

            calcula_Indem()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same averaging to TXT1S, TXT2S and TXT3S. It writes TxtHabImpoSGrat and
    ''' recomputes with calcula_Vacaciones instead of calcula_Indem.
    ''' </summary>
    Private Sub TXT1S_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT1S.LostFocus
        Dim contador As Integer
        contador = 0

        If IsNumeric(TXT1S.Text) Then

            If TXT1S.Text > 0 Then
                contador = contador + 1
            End If

            If NumeroOCero(TXT2S.Text) > 0 Then
                contador = contador + 1
            End If

            If NumeroOCero(TXT3S.Text) > 0 Then
                contador = contador + 1
            End If

            If contador > 0 Then
                TxtHabImpoSGrat.Text = ((CDbl(TXT1S.Text) + NumeroOCero(TXT2S.Text) + NumeroOCero(TXT3S.Text)) / contador)

            Else
                TxtHabImpoSGrat.Text = 0
            End If

            If IsNumeric(TxtHabImpoSGrat.Text) Then
                TxtHabImpoSGrat.Text = CDbl(TxtHabImpoSGrat.Text).ToString("N0")
            End If

            calcula_Vacaciones()
        End If
    End Sub

    ''' <summary>
    ''' TXT2S counterpart of the handler above. The other two fields count toward the divisor only
    ''' when above zero.
    ''' </summary>
    Private Sub TXT2S_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT2S.LostFocus
        Dim contador As Integer
        contador = 0

        If IsNumeric(TXT2S.Text) Then

            If NumeroOCero(TXT1S.Text) > 0 Then
                contador = contador + 1
            End If

            If TXT2S.Text > 0 Then
                contador = contador + 1
            End If

            If NumeroOCero(TXT3S.Text) > 0 Then
                contador = contador + 1
            End If

            If contador > 0 Then
                TxtHabImpoSGrat.Text = ((NumeroOCero(TXT1S.Text) + CDbl(TXT2S.Text) + NumeroOCero(TXT3S.Text)) / contador)
            Else
                TxtHabImpoSGrat.Text = 0
            End If

            If IsNumeric(TxtHabImpoSGrat.Text) Then
                TxtHabImpoSGrat.Text = CDbl(TxtHabImpoSGrat.Text).ToString("N0")
            End If

            ' Runs only when TXT2S held a number, as in the other handlers.
            calcula_Vacaciones()
        End If
    End Sub

End Class
