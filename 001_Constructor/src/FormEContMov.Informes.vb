' Handles the buttons of a journal-movement form that print it or run the account analysis through
' Crystal Reports, duplicate the movement, open supplier or ledger-document dialogs, and prefill
' the cheque payer. Both report handlers follow the same sequence: build the .rpt path, load it,
' apply the logon to the document and to every table, set the parameters, show FormInformes
' modally, then close and dispose the report. The handlers pass data through shared state they do
' not own: the VELTEVIK_ globals, KeyBuscar, and the shared Conn opened by Abre_Coneccion and
' closed by Cierra_Coneccion. Under Option Compare Text, = on strings ignores case, and that
' includes the late-bound TipoDoc comparisons.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormEContMov
    Inherits System.Windows.Forms.Form

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        If Me.LblAvisoTotal.Text = "Total Debe distinto de Total Haber." Then
            MsgBox("Total Descuadrados. No se puede imprimir.")
            Exit Sub
        End If

        Dim Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim f As New FormInformes
        Dim NombreInforme As String = Lee_Opciones("ImpVoucher")
        ' The file name gets a site suffix from VELTEVIK_SiglaInternet with dots turned into
        ' underscores. For example, ".AR" gives "ImpVoucher_AR.rpt", while ".CL" (any case) gives
        ' no suffix.
        Dim RutaInforme As String = VELTEVIK_RutaInformes & "\" & NombreInforme & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

        ' If no file exists with the suffix, the suffix is removed before ".rpt". For example,
        ' "...\ImpVoucher_AR.rpt" falls back to "...\ImpVoucher.rpt". When the suffix was never
        ' added, as with ".CL", the path stays as it was.
        If Not File.Exists(RutaInforme) Then
            RutaInforme = Replace(RutaInforme, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If

        Reporte.Load(RutaInforme)
        ' Credentials are set once on the whole document and then again on each table in the loop.
        ' The same ConnectionInfo object is refilled with identical values on every pass.
        Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim retval As ConnectionInfo = New ConnectionInfo()
        Dim retable As CrystalDecisions.CrystalReports.Engine.Table
        Dim re As CrystalDecisions.Shared.TableLogOnInfo
        For Each retable In Reporte.Database.Tables
            With retval
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With

            re = retable.LogOnInfo
            re.ConnectionInfo = retval
            retable.ApplyLogOnInfo(re)
            ' After ApplyLogOnInfo, the password is written again directly into the table's own
            ' logon info.
            retable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Each table is pointed at the current database's dbo schema, so the report reads from
            ' VELTEVIK_Conn_bdatos whatever database it was designed against.
            retable.Location = VELTEVIK_Conn_bdatos & ".dbo." & retable.Name
        Next

        ' The parameter is passed as the raw text of TxtIdMovto.
        Reporte.SetParameterValue("@IdMovto", TxtIdMovto.Text)

        ' ShowDialog blocks until the viewer window closes, so the report is closed and disposed
        ' only after the viewer has stopped using it.
        f.CrystalReportViewer1.ReportSource = Reporte
        f.ShowDialog()
        Reporte.Close()
        Reporte.Dispose()
    End Sub

    ''' <summary>
    ''' This needs a current cell that is also selected; if either is missing, the user sees the
    ''' same message.
    ''' </summary>
    Private Sub ButtonInfAnalisis_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfAnalisis.Click
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then

                Dim Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                Dim f As New FormInformes
                ' The report is already created at this point, so it is disposed before this early
                ' exit.
                If DTPFechaInicio.Value > DTPFechaFin.Value Then
                    MessageBox.Show("La Fecha de Inicio no puede ser mayor a la Fecha de Fin", "Analisis de Cuentas", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Reporte.Dispose()
                    Exit Sub
                End If

                ' The report name is fixed here, unlike the print handler, which reads it from
                ' Lee_Opciones; the suffix and fallback rules are the same.
                Dim NombreInforme As String = "Inf_AnalisisCuenta"
                Dim RutaInforme As String = VELTEVIK_RutaInformes & "\" & NombreInforme & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

                If Not File.Exists(RutaInforme) Then
                    RutaInforme = Replace(RutaInforme, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If

                Reporte.Load(RutaInforme)
                Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                Dim retval As ConnectionInfo = New ConnectionInfo()
                Dim retable As CrystalDecisions.CrystalReports.Engine.Table
                Dim re As CrystalDecisions.Shared.TableLogOnInfo
                For Each retable In Reporte.Database.Tables
                    With retval
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With

                    re = retable.LogOnInfo
                    re.ConnectionInfo = retval
                    retable.ApplyLogOnInfo(re)
                    retable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    retable.Location = VELTEVIK_Conn_bdatos & ".dbo." & retable.Name
                Next

                ' The client and company come from globals. Account and Rut come from the current
                ' row's "Cuenta" and "Rut" columns, and every other parameter is a constant.
                Reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                Reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)

                ' The year comes from VELTEVIK_Fecha, not from the voucher date.
                Reporte.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
                ' A cell whose Value is Nothing, such as the new-row placeholder, or DBNull gives
                ' an empty string.
                Reporte.SetParameterValue("@Cuenta", Convert.ToString(Me.DGVCuentas.Item("Cuenta", Me.DGVCuentas.CurrentCell.RowIndex).Value).Trim)
                ' The filter, order, month 0, empty classifiers and document number 0 are always
                ' the same, whatever the row.
                Reporte.SetParameterValue("@Tipo", "Solo pendientes")
                Reporte.SetParameterValue("@Clasificador", "")
                Reporte.SetParameterValue("@Rut", Convert.ToString(Me.DGVCuentas.Item("Rut", Me.DGVCuentas.CurrentCell.RowIndex).Value).Trim)
                Reporte.SetParameterValue("@Orden", "Fecha Emision")
                Reporte.SetParameterValue("@Mes", 0)
                Reporte.SetParameterValue("@Cuenta1", "")

                ' The report always receives the same wide date range, 01/01/2000 to 01/01/2050,
                ' as text; the pickers only take part in the check above.
                Reporte.SetParameterValue("@FechaInicio", "01/01/2000")

                Reporte.SetParameterValue("@FechaFin", "01/01/2050")
                Reporte.SetParameterValue("@CResultado", "")
                Reporte.SetParameterValue("@NroDoc", 0)

                f.CrystalReportViewer1.ReportSource = Reporte
                f.ShowDialog()
                Reporte.Close()
                Reporte.Dispose()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Duplication is refused for the digitation type in aTipoDigitacion(1), when booPeriodoVoucher
    ''' is set, or when the user answers No.
    ''' </summary>
    Private Sub ButtonDuplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicar.Click
        If Me.TxtTipoDigitacion.Text = aTipoDigitacion(1) Then
            MsgBox("Digitacion Automatica. No se puede Duplicar.")
            Exit Sub
        End If

        If booPeriodoVoucher Then
            MsgBox("Periodo Cerrado.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Duplicar Registro ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Val reads the leading number and gives 0 for empty or non-numeric text, so "123" gives
        ' 123 and "" gives 0.
        Dim idMovto As Long = Val(Me.TxtIdMovto.Text)
        ' The id, number, status and digitation type are reset before Grabar runs. These changes
        ' stay in the fields even if the Try below fails.
        Me.TxtIdMovto.Text = 0
        Me.TxtNroMovto.Text = 0
        Me.TxtEstadoCont.Text = aEstadoCont(0)
        Me.TxtTipoDigitacion.Text = aTipoDigitacion(0)

        Try
            ' A failed Grabar is reported by the Catch and the procedure below does not run.
            ' Whatever Grabar saves is already done if the procedure below then fails.
            Grabar()
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contmovtocabeza_Duplicar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim IdMovtoSql As New SqlParameter("@IdMovto", SqlDbType.BigInt)
            ' TxtIdMovto is read again after Grabar, so @IdMovto takes whatever value Grabar
            ' leaves there, while @IdMovtoant carries the id captured before the reset.
            IdMovtoSql.Value = Val(TxtIdMovto.Text)
            cmd.Parameters.Add(IdMovtoSql)

            Dim IdMovtoAntSql As New SqlParameter("@IdMovtoant", SqlDbType.BigInt)
            IdMovtoAntSql.Value = idMovto
            cmd.Parameters.Add(IdMovtoAntSql)

            ' The reader is closed straight away without reading any rows; the call exists only to
            ' run the procedure.
            cmd.ExecuteReader().Close()

            ' The connection is closed before the follow-up calls. The note text is "Crea " plus
            ' ComboTipoMovto's text plus " Nº" plus TxtNroMovto, for example "Crea <tipo> Nº57",
            ' and Llena_Campos then refreshes the form.
            Cierra_Coneccion()
            Chequea_Total()
            Graba_Notas("Movto Cont.", CLng(Val(TxtIdMovto.Text)), "Crea", "Crea " & Me.ComboTipoMovto.Text & " Nº" & Me.TxtNroMovto.Text)
            Llena_Campos()
        Catch ex As Exception
            ' The connection is closed only if it is still open, and the full exception text is
            ' shown to the user.
            If Conn.State <> ConnectionState.Closed Then Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' TxtMes gets the month number 1 to 12, so any date in March gives "3".
    ''' </summary>
    Private Sub DTPFecha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFecha.ValueChanged
        Me.TxtMes.Text = DateAndTime.Month(DTPFecha.Value)
    End Sub

    ''' <summary>
    ''' A row whose IdPer is 0 or non-numeric gives Val 0, and the form shows the no-supplier
    ''' message.
    ''' </summary>
    Private Sub ButtonInfProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfProveedor.Click
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then
                If Val(DGVCuentas.Item("IdPer", Me.DGVCuentas.CurrentCell.RowIndex).Value.ToString) = 0 Then
                    MsgBox("No existen datos de Proveedor")
                    Exit Sub
                End If
                Dim F As FormEPersonasProv = New FormEPersonasProv
                ' The row's IdPer stays in VELTEVIK_LlaveActual while FormEPersonasProv is open
                ' and after it closes.
                VELTEVIK_LlaveActual = DGVCuentas.Item("IdPer", Me.DGVCuentas.CurrentCell.RowIndex).Value
                F.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' With no current or selected cell this handler does nothing and shows no message.
    ''' </summary>
    Private Sub ButtonVerDoctos_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerDoctos.Click
        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then

                Dim Donde As String = ""
                ' The row's TipoDoc is compared with groups of aTipoDoc entries, and the first
                ' group that matches chooses the ledger name. Or evaluates every comparison in a
                ' group. Indexes 17, 18, 28 to 31, 38 and 43 belong to no group, so those types
                ' end in the message below.
                If _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(0) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(1) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(2) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(3) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(4) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(5) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(6) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(7) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(8) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(9) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(10) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(11) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(39) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(40) _
                    Then
                    Donde = "Compras"
                ElseIf _
                    (DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(41) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(12) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(13) _
                    ) Then
                    Donde = "Otras compras"
                ElseIf _
                    (DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(14) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(15) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(16) _
                    ) Then
                    Donde = "Honorarios"
                ElseIf _
                    (DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(19) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(20) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(21) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(22) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(23) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(24) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(25) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(26) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(27) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(32) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(33) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(34) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(35) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(36) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(37) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(42) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(44) Or _
                    DGVCuentas.Item("TipoDoc", Me.DGVCuentas.CurrentCell.RowIndex).Value = aTipoDoc(45) _
            ) Then
                    Donde = "Ventas"
                Else
                    MsgBox("Documento no tiene registro en Libros Auxiliares.")
                    Exit Sub
                End If

                ' The action is set before the id check, so it stays "Editar" even when that check
                ' exits.
                VELTEVIK_AccionActual = "Editar"
                ' An IdLibroCabeza of 0 or non-numeric stops here before any dialog opens.
                If Val(DGVCuentas.Item("IdLibroCabeza", Me.DGVCuentas.CurrentCell.RowIndex).Value.ToString) = 0 Then
                    MsgBox("Documento No Disponible")
                    Exit Sub
                End If
                VELTEVIK_LlaveActual = DGVCuentas.Item("IdLibroCabeza", Me.DGVCuentas.CurrentCell.RowIndex).Value.ToString
                ' KeyBuscar takes the raw cell value, while VELTEVIK_LlaveActual takes its string
                ' form.
                KeyBuscar = DGVCuentas.Item("IdMovtoDet", Me.DGVCuentas.CurrentCell.RowIndex).Value

                Dim F As FormEContDoc2 = New FormEContDoc2
                ' VELTEVIK_LlaveActual, KeyBuscar and this ledger name are all set before ShowDialog,
                ' so they are in place when the dialog opens.
                VELTEVIK_LlaveActual2 = Donde
                F.ShowDialog()
            End If
        End If

    End Sub

    Private Sub ButtonVerDoctos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This uses the same mismatch guard as printing, then resets the payer, the cheque form and
    ''' the crossed flag. For one specific VELTEVIK_Cliente value, compared without regard to case,
    ''' the payer box is made read-only.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Me.LblAvisoTotal.Text = "Total Debe distinto de Total Haber." Then
            MsgBox("Total Descuadrados. No se puede imprimir.")
            Exit Sub
        End If

        txtpagador.Text = ""
        If VELTEVIK_Cliente = "NORVEVAN" Then txtpagador.ReadOnly = True
        Cb_formacheque.SelectedIndex = 0
        chkCruzado.Checked = False

        If Not IsNothing(DGVCuentas.CurrentCell) Then
            If DGVCuentas.CurrentCell.Selected Then
                ' More than 10 grid rows, for example 11, aborts after the fields above were reset
                ' but before the panel is shown.
                If DGVCuentas.Rows.Count > 10 Then
                    MsgBox("Comprobante Contable no puede tener mas de 10 Lineas para Impresion de Cheque")
                    Exit Sub
                End If
                ' The panel is shown before the query, so it stays visible even if the query
                ' fails.
                PanelEditarNro.Visible = True
                Abre_Coneccion(False)
                Dim cmd As New SqlCommand
                Dim dr As SqlDataReader = Nothing
                Try
                ' ahora comparar
                Dim FullCadena As String = String.Format("Select c.RazonSocial from contmovtodetalle a inner join mpersonas c on a.IdPer = c.IdPer  where a.Idmovto = @IdMovto and a.IdmovtoDet <> @IdMovtoDet")
                cmd.CommandText = FullCadena
                cmd.Parameters.AddWithValue("@IdMovto", Val(Me.TxtIdMovto.Text))
                cmd.Parameters.AddWithValue("@IdMovtoDet", Val(Me.DGVCuentas.Item("IdMovtoDet", Me.DGVCuentas.CurrentCell.RowIndex).Value.ToString))
                cmd.Connection = Conn
                dr = cmd.ExecuteReader()
                Dim Resultado As String
                If dr.Read Then
                    Resultado = dr("RazonSocial").ToString
                    txtpagador.Text = Resultado
                Else
                    txtpagador.Text = ""
                End If
                Finally
                    ' Finally closes the reader and the shared connection even on failure; with no
                    ' Catch, any exception then leaves the handler.
                    If dr IsNot Nothing Then dr.Close()
                    Cierra_Coneccion()
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else

        End If
    End Sub

End Class
