' Recalculates the totals of a purchase document held in the form's text boxes, prints the
' document through Crystal Reports, and fills in supplier data when a tax ID is entered. The two
' totals routines first turn any non-numeric amount box into 0 so later CDbl/CDec conversions do
' not throw. They then branch on objTipoDoc.ZLibro to pick a formula. The header routine passes
' its amounts to CalculoCabeceraDocCompra and reads the results back from shared VELTEVIK_
' globals. Each database call opens the shared Conn with Abre_Coneccion and closes it with
' Cierra_Coneccion. Option Compare Text makes string tests here such as "Si" or "LH"
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Detail totals: with n = 1 the IVA is recomputed from the net and a percentage option, while
    ''' any other n keeps the IVA already in its box. The total is then built per book, and the main
    ''' amount boxes are rewritten with N2 formatting.
    ''' </summary>
    Private Sub Calcula_TotalesDETALLE(ByVal n As Integer)
        ' Normalising every box first matters because the CDbl calls below throw on non-numeric
        ' text.
        If IsNumeric(TxtSumasCab.Text) = False Then TxtSumasCab.Text = 0
        If IsNumeric(TxtSumaDet.Text) = False Then TxtSumaDet.Text = 0
        If IsNumeric(TxtAnticipos.Text) = False Then TxtAnticipos.Text = 0
        If IsNumeric(TxtNeto.Text) = False Then TxtNeto.Text = 0
        If IsNumeric(TxtExento.Text) = False Then TxtExento.Text = 0
        If IsNumeric(TxtExento2.Text) = False Then TxtExento2.Text = 0
        If IsNumeric(TxtEspecifico.Text) = False Then TxtEspecifico.Text = 0
        If IsNumeric(TxtEspecifico2.Text) = False Then TxtEspecifico2.Text = 0
        If IsNumeric(TxtIva.Text) = False Then TxtIva.Text = 0
        If IsNumeric(TxtIvaRet.Text) = False Then TxtIvaRet.Text = 0
        If IsNumeric(TxtIVACredito.Text) = False Then TxtIVACredito.Text = 0
        If IsNumeric(TxtRetImpRent.Text) = False Then TxtRetImpRent.Text = 0
        If IsNumeric(TxtTotal.Text) = False Then TxtTotal.Text = 0
        If IsNumeric(TxtOtrosTributos1.Text) = False Then TxtOtrosTributos1.Text = 0
        If IsNumeric(TxtOtrosTributos2.Text) = False Then TxtOtrosTributos2.Text = 0
        If IsNumeric(TxtDescuentos.Text) = False Then TxtDescuentos.Text = 0
        If IsNumeric(TxtSubTotalCompra.Text) = False Then TxtSubTotalCompra.Text = 0
        If n = 1 Then
            Dim xPorc As Double
            ' And binds tighter than Or, so xPorc is 0 when ZIva is "No" with book LC, or for any
            ' LCO document. Book LH takes the RETENCION option and every other case the IVA
            ' option.
            If objTipoDoc.ZIva = "No" And objTipoDoc.ZLibro = "LC" Or objTipoDoc.ZLibro = "LCO" Then xPorc = 0 Else If objTipoDoc.ZLibro = "LH" Then xPorc = Lee_Opciones("RETENCION") Else xPorc = Lee_Opciones("IVA")
            If objTipoDoc.ZLibro = "LCO" Then
                TxtIva.Text = 0
            Else
                ' The text is implicitly converted for the multiplication. For example, net 1000
                ' with an IVA option of 19 gives 190.
                TxtIva.Text = TxtNeto.Text * xPorc / 100
            End If
            ' With retention on book LC the whole IVA is withheld, so IVA and IvaRet cancel in the
            ' total below. For example, net 1000, IVA 190 and retention 190 give a total of 1000.
            If objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZLibro = "LC" Then TxtIvaRet.Text = TxtIva.Text

        End If
        If objTipoDoc.ZLibro = "LH" Then
            ' In book LH the IVA is subtracted and IvaRet added, and the second exempt, second
            ' specific and other-tax boxes are left out. For example, net 1000 with a RETENCION
            ' option of 10 gives IVA 100 and a total of 900 when IvaRet is 0.
            TxtTotal.Text = CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtEspecifico.Text) - CDbl(TxtIva.Text) + CDbl(TxtIvaRet.Text)
        Else
            ' The "+ -" term subtracts the income-tax withholding. The IVA credit and IVA
            ' retention are also subtracted, and both other-tax boxes are added.
            TxtTotal.Text = CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtExento2.Text) + CDbl(TxtEspecifico.Text) + CDbl(TxtEspecifico2.Text) + CDbl(TxtIva.Text) - CDbl(TxtIVACredito.Text) - CDbl(TxtIvaRet.Text) + -CDbl(TxtRetImpRent.Text) + CDbl(TxtOtrosTributos1.Text) + CDbl(TxtOtrosTributos2.Text)
        End If
        ' Formatting runs after the total is computed, and the next pass converts these N2 strings
        ' back with CDbl.
        TxtSumaDet.Text = CDbl(TxtSumaDet.Text).ToString("N2")
        TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N2")
        TxtExento.Text = CDbl(TxtExento.Text).ToString("N2")
        TxtExento2.Text = CDbl(TxtExento2.Text).ToString("N2")
        TxtIva.Text = CDbl(TxtIva.Text).ToString("N2")
        TxtIVACredito.Text = CDbl(TxtIVACredito.Text).ToString("N2")
        TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N2")
        TxtEspecifico2.Text = CDbl(TxtEspecifico2.Text).ToString("N2")
        TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N2")
        TxtRetImpRent.Text = CDbl(TxtRetImpRent.Text).ToString("N2")
        TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N2")
    End Sub
    ''' <summary>
    ''' Header totals for the GT boxes. In book LH the total is summed from its parts. In every
    ''' other book the typed total is the input, and base, net, IVA and amount to pay are derived
    ''' from it by CalculoCabeceraDocCompra.
    ''' </summary>
    Public Sub Calcula_TotalesCABEZAGT(ByVal n As Integer)
        If IsNumeric(txtAnticiposGT.Text) = False Then txtAnticiposGT.Text = 0
        If IsNumeric(txtNetoGT.Text) = False Then txtNetoGT.Text = 0
        If IsNumeric(txtExentoGT.Text) = False Then txtExentoGT.Text = 0
        If IsNumeric(txtExento2GT.Text) = False Then txtExento2GT.Text = 0
        If IsNumeric(txtEspecificoGT.Text) = False Then txtEspecificoGT.Text = 0
        If IsNumeric(TxtEspecifico2GT.Text) = False Then TxtEspecifico2GT.Text = 0
        If IsNumeric(txtIVAGT.Text) = False Then txtIVAGT.Text = 0
        If IsNumeric(txtIVARetGT.Text) = False Then txtIVARetGT.Text = 0
        If IsNumeric(TxtIVACreditoGT.Text) = False Then TxtIVACreditoGT.Text = 0
        If IsNumeric(txtRetImpRentGT.Text) = False Then txtRetImpRentGT.Text = 0
        If IsNumeric(txtTotalGT.Text) = False Then txtTotalGT.Text = 0
        If IsNumeric(TxtOtrosTributos1GT.Text) = False Then TxtOtrosTributos1GT.Text = 0
        If IsNumeric(TxtOtrosTributos2GT.Text) = False Then TxtOtrosTributos2GT.Text = 0
        If IsNumeric(txtDescuentosGT.Text) = False Then txtDescuentosGT.Text = 0
        If n = 1 Then
            ' With n = 1 on book LC with retention, the whole header IVA is copied into the
            ' retention box before any total is built.
            If objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZLibro = "LC" Then txtIVARetGT.Text = txtIVAGT.Text
        End If
        If objTipoDoc.ZLibro = "LH" Then
            ' Unlike the detail formula, the LH header total also subtracts the income-tax
            ' withholding box.
            txtTotalGT.Text = CDbl(txtNetoGT.Text) + CDbl(txtExentoGT.Text) + CDbl(txtEspecificoGT.Text) - CDbl(txtIVAGT.Text) + CDbl(txtIVARetGT.Text) - CDbl(txtRetImpRentGT.Text)
        Else


            ' The result globals are zeroed first so that an output the routine leaves unset shows
            ' as 0 and not as a value left over from an earlier call.
            VELTEVIK_MontoCalculo_DocCompra = 0
            VELTEVIK_MontoBase = 0
            VELTEVIK_MontoNeto = 0
            VELTEVIK_MontoIVA = 0
            VELTEVIK_APagar = 0
            ' Only the exempt amount, the specific amount, the document type text and the current
            ' total are passed. The four boxes below are then filled from the VELTEVIK_ globals
            ' this call sets.
            CalculoCabeceraDocCompra(6, 0, 0, 0, 0, 0, CDec(txtExentoGT.Text), 0, CDec(txtEspecificoGT.Text), 0, 0, 0, 0, 0, 0, 0, ComboTipoDoc.Text, CDec(txtTotalGT.Text))
            txtBaseGT.Text = VELTEVIK_MontoBase
            txtNetoGT.Text = VELTEVIK_MontoNeto
            txtIVAGT.Text = VELTEVIK_MontoIVA
            txtAPagarGT.Text = VELTEVIK_APagar
        End If
        ' The withholding comes from the stored procedure, computed from client, company, the year
        ' and month of VELTEVIK_Fecha, net and document type. It applies only for Guatemala and
        ' document types with ZRetIR "Si".
        If VELTEVIK_Pais = "Guatemala" Then
            If objTipoDoc.ZRetIR = "Si" Then
                Abre_Coneccion(False)
                Dim cmd1 As New SqlCommand
                cmd1.CommandText = String.Format("exec TORVEREX_RemImpUnicoPE_Calcular @Cliente,@Empresa,@Anio,@Mes,@Neto,@TipoDoc")
                cmd1.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                cmd1.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                cmd1.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
                cmd1.Parameters.AddWithValue("@Mes", Month(VELTEVIK_Fecha))
                ' Outside book LH this is the net just written from VELTEVIK_MontoNeto, so this block
                ' must stay after the header calculation.
                cmd1.Parameters.AddWithValue("@Neto", CDec(txtNetoGT.Text))
                cmd1.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.Text)
                cmd1.Connection = Conn
                ' Only the first row returned is used, and a null Valor becomes 0.
                Dim dr1 As SqlDataReader = cmd1.ExecuteReader
                If dr1.Read Then
                    txtRetImpRentGT.Text = If(DBNull.Value.Equals(dr1.Item("Valor")), 0, dr1.Item("Valor"))
                    TxtRetImpRentaDet.Text = If(DBNull.Value.Equals(dr1.Item("Valor")), 0, dr1.Item("Valor"))

                    ' The amount to pay is recomputed only when a row came back. For example,
                    ' total 1120 with withholding 50 gives 1070. With no row, txtAPagarGT keeps
                    ' the value set by the header calculation.
                    txtAPagarGT.Text = CDec(txtTotalGT.Text) - CDec(txtRetImpRentGT.Text)
                Else
                    txtRetImpRentGT.Text = 0
                    TxtRetImpRentaDet.Text = 0
                End If
                dr1.Close()
                Cierra_Coneccion()
            Else
                txtRetImpRentGT.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the document report, picked by book (LH, LCO or other) and by whether the approval
    ''' state equals aEstadoAprobado(2). For documents with retention and operation "S" it then
    ''' shows a second report named by the ImpFacIvaRet option. Both reports and viewers are
    ''' disposed at the end, even when the second one was never loaded.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim myReport As New ReportDocument
        Dim pantalla As New FormInformes
        Dim xNomReporte As String
        Dim xTotalPalabras As String
        Dim myReportHO As New ReportDocument
        Dim pantallaHO As New FormInformes
        'Imprime Cabeza
        If objTipoDoc.ZLibro = "LH" Then
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                myReportHO.Load(VELTEVIK_RutaInformes & "\Imp_DocCompraHCF.rpt")
            Else
                myReportHO.Load(VELTEVIK_RutaInformes & "\Imp_DocCompraH.rpt")
            End If
        ElseIf objTipoDoc.ZLibro = "LCO" Then
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                myReportHO.Load(VELTEVIK_RutaInformes & "\Imp_DocCompraBCF.rpt")
            Else
                myReportHO.Load(VELTEVIK_RutaInformes & "\Imp_DocCompraB.rpt")
            End If

        Else
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                myReportHO.Load(VELTEVIK_RutaInformes & "\Imp_DocCompraCF.rpt")
            Else
                myReportHO.Load(VELTEVIK_RutaInformes & "\Imp_DocCompra.rpt")
            End If

        End If

        myReportHO.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim t As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

        Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Each table's logon and Location are rewritten to the configured server and database, so
        ' the report reads from the current connection settings rather than those stored in the
        ' .rpt file. The same ConnectionInfo object is reused for every table.
        For Each t In myReportHO.Database.Tables
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave

            TableLogOnInfo = t.LogOnInfo
            TableLogOnInfo.ConnectionInfo = myConnectionInfo
            t.ApplyLogOnInfo(TableLogOnInfo)

            t.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            t.Location = VELTEVIK_Conn_bdatos & ".dbo." & t.Name
        Next
        myReportHO.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myReportHO.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myReportHO.SetParameterValue("@IdCabeza", TxtIdCabeza.Text)
        ' The document report always gets an empty amount in words; only the payment report below
        ' receives the looked-up text.
        myReportHO.SetParameterValue("@TotalPalabras", "")
        pantallaHO.CrystalReportViewer1.ReportSource = myReportHO
        ' ShowDialog blocks, so the payment report appears only after this viewer is closed.
        pantallaHO.ShowDialog()

        'IMPRIME PAGO
        If objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZOperacion = "S" Then
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand
            cmd.CommandText = String.Format("exec TORVEREX_totalpalabras_Lee @Total")
            ' The total is rounded to a whole number before the words lookup. For example, 1234.56
            ' becomes 1235, while Math.Round's default half-to-even rule turns 1234.5 into 1234.
            cmd.Parameters.AddWithValue("@Total", Math.Round(CDbl(TxtTotal.Text)))
            cmd.Connection = Conn
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                xTotalPalabras = If(DBNull.Value.Equals(dr.Item("TotalPalabras")), "", dr.Item("TotalPalabras"))
            Else
                xTotalPalabras = ""
            End If
            dr.Close()
            Cierra_Coneccion()
            xNomReporte = Lee_Opciones("ImpFacIvaRet")
            ' An empty option means no payment report is shown; the unused objects are still
            ' disposed below.
            If xNomReporte <> "" Then


                myReport.Load(VELTEVIK_RutaInformes & "\" & xNomReporte)
                myReport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                For Each t In myReport.Database.Tables
                    myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                    myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnectionInfo.UserID = VELTEVIK_Conn_usuario
                    myConnectionInfo.Password = VELTEVIK_Conn_clave

                    TableLogOnInfo = t.LogOnInfo
                    TableLogOnInfo.ConnectionInfo = myConnectionInfo
                    t.ApplyLogOnInfo(TableLogOnInfo)

                    t.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    t.Location = VELTEVIK_Conn_bdatos & ".dbo." & t.Name
                Next
                myReport.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myReport.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myReport.SetParameterValue("@IdCabeza", TxtIdCabeza.Text)
                myReport.SetParameterValue("@TotalPalabras", xTotalPalabras)
                pantalla.CrystalReportViewer1.ReportSource = myReport
                pantalla.ShowDialog()
            End If
        End If
        pantallaHO.Dispose()
        myReportHO.Close()
        myReportHO.Dispose()
        pantalla.Dispose()
        myReport.Close()
        myReport.Dispose()

    End Sub

    ''' <summary>
    ''' Looks up the supplier by the entered tax ID through the stored procedure, passing an empty
    ''' third argument. It fills the id, name and payment method, then the attention and branch
    ''' fields via BUSCA_SUCURSAL.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        ' An empty ID skips the lookup, so the previous supplier fields stay as they were.
        If TxtRut.Text = "" Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.Read() Then
            TxtIdPer.Text = If(DBNull.Value.Equals(dr.Item("IdPer")), "", dr.Item("IdPer"))
            TxtNombre.Text = If(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
            TxtFormaPago.Text = If(DBNull.Value.Equals(dr.Item("FormaPago")), "", dr.Item("FormaPago"))
        Else
            ' For an unknown supplier the id is set to 0, and BUSCA_SUCURSAL below is then called
            ' with 0.
            MsgBox("Proveedor No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""
            TxtFormaPago.Text = ""
        End If
        ' These four shared globals are cleared before BUSCA_SUCURSAL, whose results are read from
        ' them below, so values from an earlier lookup are not carried over.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        dr.Close()
        Cierra_Coneccion()
        If BUSCA_SUCURSAL(TxtIdPer.Text) Then
            TxtIdAtencion.Text = VELTEVIK_varnum1
            TxtAtencion.Text = VELTEVIK_varstr1
            TxtSucursal.Text = VELTEVIK_varnum2
            TxtNombreSucursal.Text = VELTEVIK_varstr2
        Else
            TxtIdAtencion.Text = 0
            TxtAtencion.Text = ""
            TxtSucursal.Text = 0
            TxtNombreSucursal.Text = ""
        End If
    End Sub

End Class
