' Runs the print, state, approval and line-split actions of a purchase document form, checks its
' totals against the stored detail lines, and shows which document cancels or references it.
' Printing picks a report name from the document type and approval state and passes it a parameter
' list; one document type also opens a second Crystal report that needs an amount in words read
' from the database. Dialog handlers exchange data through shared module variables: they set them
' right before ShowDialog, and the approval handler reads one back afterwards. Each check opens
' the shared connection, runs one aggregate query for the header id, compares the result with the
' form's text boxes and closes the connection. After lines change, the split and load handlers
' send an approval state back to pending.
Option Compare Text

Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports System.Collections
Imports System.Windows.Forms.DataGridViewCellStyle
Imports System.Data.OleDb
Imports System.Drawing.Color


Partial Public Class FormECompraDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the standard report first, then, only for the type at aTipoDoc(3), an optional second
    ''' report. Both are modal, so the second appears only after the first viewer is closed.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim xs As ReportDocument = New ReportDocument
        Dim xFormImpr As New FormInformes

        Dim rs As System.Data.SqlClient.SqlDataReader
        Dim xcmd As SqlCommand

        Dim xtotalpalabras As String
        Dim xrt As String

        Dim xs2 As ReportDocument = New ReportDocument
        Dim xFormImpr2 As New FormInformes

        Dim oStandardReport As Reporting

        oStandardReport = New Reporting(VELTEVIK_Cliente)

        ' With Option Compare Text these combo comparisons ignore case, so "FACTURA" matches
        ' "factura". Three type groups, each with two approval states, give six report names, and
        ' the approved state at aEstadoAprobado(2) picks the "CF" variant.
        If ComboTipoDoc.Text = aTipoDoc(14) Or ComboTipoDoc.Text = aTipoDoc(15) Or ComboTipoDoc.Text = aTipoDoc(16) Then
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                oStandardReport.BuscaReporte(VELTEVIK_Empresa, "Imp_DocCompraHCF")
            Else
                oStandardReport.BuscaReporte(VELTEVIK_Empresa, "Imp_DocCompraH")
            End If
        ElseIf ComboTipoDoc.Text = aTipoDoc(12) Or ComboTipoDoc.Text = aTipoDoc(13) Then
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                oStandardReport.BuscaReporte(VELTEVIK_Empresa, "Imp_DocCompraBCF")
            Else
                oStandardReport.BuscaReporte(VELTEVIK_Empresa, "Imp_DocCompraB")
            End If
        Else
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                oStandardReport.BuscaReporte(VELTEVIK_Empresa, "Imp_DocCompraCF")
            Else
                oStandardReport.BuscaReporte(VELTEVIK_Empresa, "Imp_DocCompra")
            End If
        End If


        'Formulario de Parametros
        Dim aParam As New ArrayList
        Dim aValores As List(Of String)

        ' Each parameter is a three-item string list: name, value and a flag. Because the list
        ' holds strings, the Boolean False is stored as the text "False".
        aValores = New List(Of String)
        aValores.Add("Empresa")
        aValores.Add(VELTEVIK_Empresa)
        aValores.Add(False)
        aParam.Add(aValores)

        aValores = New List(Of String)
        aValores.Add("IdCabeza")
        aValores.Add(TxtIdCabeza.Text)
        aValores.Add(False)
        aParam.Add(aValores)

        aValores = New List(Of String)
        aValores.Add("TotalPalabras")
        ' The standard report always gets an empty amount in words; only the second report below
        ' gets a computed value.
        aValores.Add("")
        aValores.Add(False)
        aParam.Add(aValores)

        oStandardReport.CargaParametros(aParam)
        oStandardReport.ShowDialog()
        oStandardReport.Dispose()

        If ComboTipoDoc.Text = aTipoDoc(3) Then
            Abre_Coneccion(False)
            xcmd = New SqlCommand
            ' The total is rounded to a whole number before it is put into the command text.
            ' Math.Round rounds halves to even, so 1234.6 gives 1235 and 1234.5 gives 1234.
            ' Non-numeric text in TxtTotal makes CDbl throw before the query runs.
            xcmd.CommandText = String.Format("exec TORVEREX_totalpalabras_Lee " + CStr(System.Math.Round(CDbl(TxtTotal.Text))) + "")
            xcmd.Connection = Conn
            rs = xcmd.ExecuteReader
            If rs.Read Then
                ' No row, or a null column, leaves the amount in words empty rather than failing
                ' the print.
                xtotalpalabras = IIf((rs("TotalPalabras").Equals(DBNull.Value)), "", rs("TotalPalabras"))
            Else
                xtotalpalabras = ""
            End If
            rs.Close()
            Cierra_Coneccion()


            ' The report file name comes from an option; an empty option skips the second report
            ' entirely.
            xrt = Lee_Opciones("ImpFacIvaRet")
            If xrt <> "" Then
                xs.Load(VELTEVIK_RutaInformes & "\" & xrt)
                xs.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                Dim crConnectionInfo As New ConnectionInfo

                ' Each table in the loaded report gets the current server, database and
                ' credentials, and its location is set to database.dbo.table, so it reads from the
                ' connected database instead of the one stored in the report file.
                For Each crTable As Table In xs.Database.Tables
                    With crConnectionInfo
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With
                    Dim crTableLogOnInfo As TableLogOnInfo = crTable.LogOnInfo
                    crTableLogOnInfo.ConnectionInfo = crConnectionInfo
                    crTable.ApplyLogOnInfo(crTableLogOnInfo)
                    crTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    crTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & crTable.Name
                Next
                xs.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                xs.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                xs.SetParameterValue("@IdCabeza", TxtIdCabeza.Text)
                xs.SetParameterValue("@TotalPalabras", xtotalpalabras)
                xFormImpr.CrystalReportViewer1.ReportSource = xs
                xFormImpr.ShowDialog()
                ' The report and its viewer are closed and disposed only after the modal viewer
                ' returns.
                xs.Close()
                xs.Dispose()
                xFormImpr.Dispose()
            End If
        End If



    End Sub

    ''' <summary>
    ''' The state dialog reads the document key, header id and document number from the shared
    ''' variables; Val turns non-numeric text into 0.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim FormE As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Compra"
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text)
        FormE.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim FormE As New FormEEstadosAprob
        Dim xTipoDoc As String
        xTipoDoc = ""
        ' Groups document types by approver type. A type that matches no group leaves the key as
        ' an empty string, so the dialog receives no approver type.
        If ComboTipoDoc.Text = aTipoDoc(0) Or ComboTipoDoc.Text = aTipoDoc(2) Or ComboTipoDoc.Text = aTipoDoc(3) Or ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(6) Or ComboTipoDoc.Text = aTipoDoc(8) Or ComboTipoDoc.Text = aTipoDoc(9) Or ComboTipoDoc.Text = aTipoDoc(11) Or ComboTipoDoc.Text = aTipoDoc(39) Or ComboTipoDoc.Text = aTipoDoc(40) Or ComboTipoDoc.Text = aTipoDoc(46) Then
            xTipoDoc = aTipoDocAprobadores(3)   'OC
        ElseIf ComboTipoDoc.Text = aTipoDoc(1) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(10) Or ComboTipoDoc.Text = aTipoDoc(18) Then
            xTipoDoc = aTipoDocAprobadores(4)   'SC
        ElseIf ComboTipoDoc.Text = aTipoDoc(12) Or ComboTipoDoc.Text = aTipoDoc(13) Or ComboTipoDoc.Text = aTipoDoc(41) Then
            xTipoDoc = aTipoDocAprobadores(5)   'Pago
        ElseIf ComboTipoDoc.Text = aTipoDoc(14) Or ComboTipoDoc.Text = aTipoDoc(15) Or ComboTipoDoc.Text = aTipoDoc(16) Then
            xTipoDoc = aTipoDocAprobadores(6)      'Factura Proveedor Honorarios y Sesion
        ElseIf ComboTipoDoc.Text = aTipoDoc(17) Then
            xTipoDoc = aTipoDocAprobadores(13)      'Nota de Ventas
        End If
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = xTipoDoc
        VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text)
        ' The dialog gets "No" when the document state is "Terminado" (any case, because of Option
        ' Compare Text) and "Si" for any other state.
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoDoc.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_varstr1 = ""
        FormE.ShowDialog()
        ' VELTEVIK_varstr1 is cleared before the dialog, so a nonempty value means the dialog
        ' returned a state. The field is saved and a note logged only when that state differs.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                GRABAR_CAMPO("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
                Graba_Notas("Doc.Compra", Val(TxtIdCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub

    Private Sub ButtonRepartirLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRepartirLinea.Click
        Dim xForm As New FormECompraDocRepartir

        ' A split needs a current cell that is also selected; otherwise the same message is shown
        ' in both cases.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                ' The dialog works on the IdDetalle of the current cell's row, not on every
                ' selected row.
                VELTEVIK_LlaveActual = DGVRecursos.Rows(DGVRecursos.CurrentCell.RowIndex).Cells("IdDetalle").Value
                VELTEVIK_LlaveActual2 = Val(TxtIdCabeza.Text)
                xForm.ShowDialog()

                ' Runs after every split dialog, whether or not it changed anything. A document in
                ' state aEstadoAprobado(1) goes back to pending, its approvers are deleted and the
                ' new state is saved, so the approve button stays disabled until the approval is
                ' redone.
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)     'Pendiente
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores(wtdoc, Val(TxtIdCabeza.Text))
                    GRABAR_CAMPO("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
                End If

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric total boxes are reset to "0" first, so the CDbl calls below and in
    ''' Verifica_Especifico cannot fail on these fields.
    ''' </summary>
    Private Sub Verifica_Totales()
        If Not IsNumeric(TxtSuma.Text) Then
            TxtSuma.Text = 0
        End If
        If Not IsNumeric(TxtNeto.Text) Then
            TxtNeto.Text = 0
        End If
        If Not IsNumeric(TxtExento.Text) Then
            TxtExento.Text = 0
        End If
        If Not IsNumeric(TxtEspecifico.Text) Then
            TxtEspecifico.Text = 0
        End If
        ' The tolerance is a percentage of the sum. With Suma 1000 and xRangoTolerancia 1, up to
        ' 10 is allowed, so Neto 800 plus Exento 195 (a difference of 5) passes.
        If Math.Abs(CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) - CDbl(TxtSuma.Text)) > (CDbl(TxtSuma.Text) * xRangoTolerancia / 100) Then
            LblTotales.Text = "Totales NO coinciden. " & CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) & " // " & CDbl(TxtSuma.Text)
        Else
            ' VB And does not short-circuit, so both database checks run even when the first one
            ' fails.
            If Verifica_Especifico() And Verifica_Exento() Then
                LblTotales.Text = ""
            Else
                LblTotales.Text = "Valores Totales NO coincide."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Guides skip the check. Otherwise the specific-tax box is compared with the sum of
    ''' ImpuestoValor over the detail lines, using a tolerance that is a percentage of the box
    ''' value. When the box is 0, any nonzero line sum fails: 0 against 5 gives 5 &gt; 0, so the
    ''' result is False.
    ''' </summary>
    Private Function Verifica_Especifico() As Boolean
        Dim xSQLSelect As String
        Dim cmd As SqlClient.SqlCommand
        Dim rs As SqlClient.SqlDataReader

        If RadioButtonGD.Checked Then  'Es Guia
            Return True
        End If
        xSQLSelect = "select isnull(sum(ImpuestoValor),0) SumaImp from compdocdetalle where IdCabeza = @IdCabeza"

        Abre_Coneccion(False)
        cmd = New SqlClient.SqlCommand
        cmd.CommandText = String.Format(xSQLSelect)
        cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        cmd.Connection = Conn
        rs = cmd.ExecuteReader
        ' The aggregate with isnull always returns one non-null row, so the DBNull and no-row
        ' branches both end as a match or a zero comparison.
        If rs.Read Then
            If Math.Abs(CDbl(TxtEspecifico.Text) - IIf((rs("SumaImp").Equals(DBNull.Value)), 0, rs("SumaImp"))) > (CDbl(TxtEspecifico.Text) * xRangoTolerancia / 100) Then
                Verifica_Especifico = False
            Else
                Verifica_Especifico = True
            End If
        Else
            Verifica_Especifico = True
        End If
        rs.Close()
        Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Unlike the specific-tax check, the tolerance here is an absolute amount, and the exempt box
    ''' is rounded first. Exento 100.4 rounds to 100; against a line sum of 102 with tolerance 1,
    ''' the difference 2 &gt; 1 gives False.
    ''' </summary>
    Private Function Verifica_Exento() As Boolean
        Dim xSQLSelect As String
        Dim cmd As SqlClient.SqlCommand
        Dim rs As SqlClient.SqlDataReader

        If RadioButtonGD.Checked Then  'Es Guia
            Return True
        End If
        ' Only lines marked LineaExenta='Si' are summed, as SubTot.
        xSQLSelect = "select isnull(sum(SubTot),0) SumaImp from compdocdetalle where IdCabeza = @IdCabeza and LineaExenta='Si'"

        Abre_Coneccion(False)
        cmd = New SqlClient.SqlCommand
        cmd.CommandText = String.Format(xSQLSelect)
        cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        cmd.Connection = Conn
        rs = cmd.ExecuteReader
        If rs.Read Then
            If Math.Abs(Math.Round(CDbl(TxtExento.Text)) - IIf((rs("SumaImp").Equals(DBNull.Value)), 0, rs("SumaImp"))) > xRangoTolerancia Then
                Verifica_Exento = False
            Else
                Verifica_Exento = True
            End If
        Else
            Verifica_Exento = True
        End If
        rs.Close()
        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Requires an exact match after rounding to whole units: Suma plus Especifico must equal the
    ''' account-line total. For example, 1000.4 and 50.6 round to 1000 and 51, which matches 1051.
    ''' It does not reset non-numeric boxes, so CDbl throws on them.
    ''' </summary>
    Private Function Verifica_Centralizacion() As Boolean
        Dim xSQLSelect As String
        Dim cmd As SqlClient.SqlCommand
        Dim rs As SqlClient.SqlDataReader

        xSQLSelect = "select isnull(sum(valor),0) Sumacta from compdocdetallecta where IdCabeza = @IdCabeza"

        Abre_Coneccion(False)
        cmd = New SqlClient.SqlCommand
        cmd.CommandText = String.Format(xSQLSelect)
        cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        cmd.Connection = Conn
        rs = cmd.ExecuteReader
        If rs.Read Then
            If Math.Abs((Math.Round(CDbl(TxtSuma.Text), 0) + Math.Round(CDbl(TxtEspecifico.Text), 0)) - Math.Round(IIf((rs("Sumacta").Equals(DBNull.Value)), 0, rs("Sumacta")), 0)) > 0 Then
                Verifica_Centralizacion = False
            Else
                Verifica_Centralizacion = True
            End If
        Else
            Verifica_Centralizacion = True
        End If
        rs.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Loads lines from orders through a selection dialog after three guards run in order: a
    ''' processed electronic invoice, a document already passed to accounting, and an approved
    ''' document. Any of these stops the action.
    ''' </summary>
    Private Sub LLanadesdeOC()
        Dim xForm As New FormBCompraOCRecursosMultDoc

        If xEsFElect = "Si" Then    'Lanza Ordenes de Compra DTE
            If ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39) Then    'Si es Factura
                ' An electronic invoice is editable only while its DTE state is aEstadoDTE(0),
                ' aEstadoDTE(3) or empty.
                If TxtEstadoDTE.Text <> aEstadoDTE(0) And TxtEstadoDTE.Text <> aEstadoDTE(3) And TxtEstadoDTE.Text <> "" Then
                    MsgBox("Documento Electrónico procesado. No se puede Modificar.")
                    Exit Sub
                End If
            End If
        End If
   
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento traspasado a Contabilidad. Debe eliminar en contabilidad antes de continuar")
            Exit Sub
        End If

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdCabeza.Text      'Id Cabeza del pedido
        VELTEVIK_LlaveActual2 = TxtIdPer.Text
        VELTEVIK_LlaveActual3 = TxtCambio.Text
        ' These types ask the dialog for all order headers; every other type asks only for headers
        ' with a pending amount.
        If ComboTipoDoc.Text = aTipoDoc(1) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(10) Or ComboTipoDoc.Text = aTipoDoc(18) Then
            VELTEVIK_LlaveActual4 = "Todos"      'Recursos/Servicio, Stock, Activos, Descuentos/Leasing/Mantencion, Resultados
        Else
            VELTEVIK_LlaveActual4 = "Pendientes"  '(Todos/Pendientes) Solo encabezados con Liquidacion de monto pendiente
        End If

        VELTEVIK_LlaveActual5 = TxtMoneda.Text
        xForm.ShowDialog()

        ' After the dialog, costs are summed and the detail grid and fields are reloaded from the
        ' database, whether or not anything was selected.
        Suma()                  'Suma los Costos
        Llena_Detalle()
        Llena_Campos()

        ' Because the lines may have changed, the same approval reset as in the split handler
        ' applies here.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)  'Estado Pendiente
            ButtonAprobado.Enabled = False
            Borra_Aprobadores(wtdoc, Val(TxtIdCabeza.Text))
            GRABAR_CAMPO("EstadoAprobado", TxtEstadoAprobado.Text, TxtIdCabeza.Text)
        End If

    End Sub

  
    ''' <summary>
    ''' Shows in TxtDocCanc the first document linked to this one, using one connection for both
    ''' branches and closing it at the end.
    ''' </summary>
    Private Sub Llena_DocCanc()
        Dim ocmd As SqlClient.SqlCommand
        Dim ord As SqlClient.SqlDataReader


        Abre_Coneccion(False)

        ' For guides a stored procedure returns the cancelling document, and null type or number
        ' fields show as "0".
        If ComboTipoDoc.Text = "GDp.Compra" Then
            LblGuia.Text = "Documentos que cancelan la guía"
            ocmd = New SqlClient.SqlCommand
            ocmd.CommandText = String.Format("exec TORVEREX_compdocdetalle_editardoc @IdCabeza")
            ocmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            ocmd.Connection = Conn
            ord = ocmd.ExecuteReader

            If ord.Read Then
                TxtDocCanc.Text = IIf((ord("TipoDoc").Equals(DBNull.Value)), "0", ord("TipoDoc")) & " / " & IIf((ord("NroDoc").Equals(DBNull.Value)), "0", ord("NroDoc"))
            Else
                TxtDocCanc.Text = ""
                ' If no document cancels the guide and it is marked annulled, its state is changed
                ' to aEstadoDoc(1) and saved at once.
                If TxtEstadoDoc.Text = aEstadoDoc(2) Then   'Doc Anulado
                    TxtEstadoDoc.Text = aEstadoDoc(1)  'Estado Terminado
                    GRABAR_CAMPO("EstadoDoc", TxtEstadoDoc.Text, TxtIdCabeza.Text)
                End If
            End If
            ord.Close()

        Else
            LblGuia.Text = "Nota de crédito que referencioa al Documentos"
            ocmd = New SqlClient.SqlCommand
            ' For every other type the first header whose IdRef points at this document is shown
            ' with its type, number and total; any further matches are not shown.
            ocmd.CommandText = String.Format("select * from compdoccabeza where IdRef=@IdCabeza")
            ocmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            ocmd.Connection = Conn
            ord = ocmd.ExecuteReader
            If ord.Read Then
                TxtDocCanc.Text = IIf((ord("TipoDoc").Equals(DBNull.Value)), "", ord("TipoDoc")) & " / " & IIf((ord("NroDoc").Equals(DBNull.Value)), "0", ord("NroDoc")) & " / Total $" & IIf((ord("Total").Equals(DBNull.Value)), "0", ord("Total"))
            Else
                TxtDocCanc.Text = ""
            End If
            ord.Close()
        End If

        
        Cierra_Coneccion()

        ' The view button is made visible whether or not a linked document was found.
        ButtonVerGuia.Visible = True
    End Sub

End Class
