' Looks up exchange rates for the document's currency and date, fills the rate text boxes, and
' checks the document's header totals against its detail lines. calcularcambio and
' Corrige_CambioAMonedaEmp share the form-level fields parEmpresa, parDoc and CambioAMonedaEmp.
' BtnParidadAceptar_Click later relies on parEmpresa from the last lookup. Every query opens the
' shared Conn through Abre_Coneccion and closes it through Cierra_Coneccion. Suma runs the
' server-side sum before Verifica_Totales compares the totals, each within a tolerance of
' xRangoTolerancia percent. Option Compare Text makes comparisons such as ZEsGuia = "No" or ZLibro
' = "LCG" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

    'Variables proveniente de la invocacion del formulario
#Region "Rutinas"
    Private Sub calcularcambio()
        ' With no currency entered, no lookup is made and the conversion is fixed at 1. The
        ' company-currency rate is still refreshed at the end.
        If Not TxtMoneda.Text = "" Then
            'Cambio
            Call Abre_Coneccion(False)
            'calculo el cambio desde la ley para uso del usuario
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha")
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            Cmd.Parameters.AddWithValue("@Fecha", CStr(DTPFechaDoc.Value))
            Cmd.Connection = Conn
            Dim Reader As SqlClient.SqlDataReader
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                ' The procedure's first row supplies all three values. DBNull becomes an empty
                ' string, so the check below treats it as "no rate".
                parEmpresa = IIf(DBNull.Value.Equals(Reader("parEmpresa")), "", Reader("parEmpresa"))
                parDoc = IIf(DBNull.Value.Equals(Reader("parDoc")), "", Reader("parDoc"))
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(Reader("CombioAMonedaEmp")), "", Reader("CombioAMonedaEmp"))
            End If
            Reader.Close()
            Call Cierra_Coneccion()

            ' A missing or negative company-currency rate from the procedure means no rate
            ' applies, so the fields are cleared and the panel opens for a manual parity.
            If CStr(CambioAMonedaEmp) = "" OrElse Val(CambioAMonedaEmp) < 0 Then
                TxtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True
            Else
                'Copio conversion
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")
                'Copio paridad
                TxtParidad.Text = CDbl(parDoc)
                TxtParidad.Text = CDbl(TxtParidad.Text).ToString("N6")
                'Copio CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
            End If
        Else
            TxtCambio.Text = 1
        End If
        ' Runs on both branches. It overwrites CambioAMonedaEmp and TxtCambioAMonedaEmp with the
        ' rate for the company's own currency.
        Call Corrige_CambioAMonedaEmp()
    End Sub
    Private Sub Corrige_CambioAMonedaEmp()
        Dim MonedaEmp As String
        ' MonedaEmp is read from the options only for non-guía documents. Otherwise it stays
        ' Nothing and is sent as an empty string.
        If objTipoDoc.ZEsGuia = "No" Then
            MonedaEmp = Lee_Opciones("Moneda")
        End If
        'calculo el cambio desde la ley para uso del usuario
        Call Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha")
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@Moneda", If(MonedaEmp, ""))
        Cmd.Parameters.AddWithValue("@Fecha", CStr(DTPFechaDoc.Value))
        Cmd.Connection = Conn
        Dim Reader As SqlClient.SqlDataReader
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            CambioAMonedaEmp = IIf(DBNull.Value.Equals(Reader("CombioAMonedaEmp")), "", Reader("CombioAMonedaEmp"))
        End If
        Reader.Close()
        Call Cierra_Coneccion()

        TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
        ' The value is formatted only when it is numeric, so an empty result from DBNull is left
        ' blank.
        If IsNumeric(TxtCambioAMonedaEmp.Text) Then TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
    End Sub
    'Asignar paridad Cambio manual
    Private Sub BtnParidadAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnParidadAceptar.Click
        ' Both checks run before the division, so the rate is never computed from text or divided
        ' by zero.
        If Not IsNumeric(TxtParidad.Text) Then
            MessageBox.Show("Ingrese valores numéricos")
            Exit Sub
        End If
        If Not IsNumeric(parEmpresa) OrElse CDbl(parEmpresa) = 0 Then
            MessageBox.Show("No existe paridad de la empresa para la fecha")
            Exit Sub
        End If

        ' Manual rate: the entered parity is divided by parEmpresa from the last rate lookup, which
        ' must be a nonzero number. For example, a parity of 800,5 with parEmpresa 2 gives
        ' 400,2500000000.
        TxtCambioAMonedaEmp.Text = (CDbl(TxtParidad.Text) / CDbl(parEmpresa)).ToString("N10")
        ' Unlike the automatic path, the conversion here keeps 10 decimals.
        TxtCambio.Text = CDbl(TxtParidad.Text).ToString("N10")
        PanelParidadDoc.Visible = False
    End Sub
    Private Sub DTPFechaDoc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFechaDoc.ValueChanged
        ' The rate is recalculated on a date change only for non-guía documents in book LCG.
        If objTipoDoc.ZEsGuia = "No" And objTipoDoc.ZLibro = "LCG" Then
            'Cambio
            Call calcularcambio()
        End If
    End Sub
    'Sumar Vectores 
    Private Sub Suma()
        ' Val returns 0 for a blank or non-numeric id, so Cuadrar_Totales_DT then receives 0.
        Call Cuadrar_Totales_DT(Val(TxtIdCabeza.Text))
        Try
            'SUM vector Sql
            Call Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand
            ' The procedure's effect on the stored header is what matters. The reader it returns
            ' is not read.
            Cmd.CommandText = String.Format("exec TORVEREX_compdoccabeza_Suma @Cliente, @Empresa, @IdCabeza, @TipoDoc, 'c/iva'")
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
            Cmd.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.Text)
            Cmd.Connection = Conn
            Cmd.ExecuteReader()
            Call Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs whether or not the sum procedure failed, because the Catch only shows the error.
        Call llenaDetalleDoc()
    End Sub
    Private Sub Verifica_Totales()
        ' Non-numeric fields are reset to 0 so the CDbl calls below cannot throw.
        If Not IsNumeric(TxtSumaDet.Text) Then TxtSumaDet.Text = 0
        If Not IsNumeric(TxtNeto.Text) Then TxtNeto.Text = 0
        If Not IsNumeric(TxtExento.Text) Then TxtExento.Text = 0
        If Not IsNumeric(TxtEspecifico.Text) Then TxtEspecifico.Text = 0

        ' The values are rounded, and the tolerance is a percentage of the rounded detail sum.
        ' Example: Neto 1000,4 and Exento 200,6 give 1000 + 201 = 1201; against SumaDet 1199,7
        ' (rounded 1200) the difference is 1. With a tolerance of 1 that is within 12, so the
        ' check passes.
        If Math.Abs(Math.Round(CDbl(TxtNeto.Text)) + Math.Round(CDbl(TxtExento.Text)) - Math.Round(CDbl(TxtSumaDet.Text))) > ((Math.Round(CDbl(TxtSumaDet.Text)) * xRangoTolerancia / 100)) Then
            LblTotales.Text = "Totales NO coinciden. " & Math.Round(CDbl(TxtNeto.Text)) + Math.Round(CDbl(TxtExento.Text)) & " // " & Math.Round(CDbl(TxtSumaDet.Text))
        Else
            'Verifica las 2 columnas Neto y Exento por separado
            If Verifica_Especifico() And Verifica_Exento() Then
                LblTotales.Text = ""
            Else
                LblTotales.Text = "Valores Totales NO coincide."
            End If
        End If
    End Sub
    Private Function Verifica_Especifico() As Boolean
        ' When RadioButtonGD is checked, the specific-tax check is skipped and treated as
        ' matching.
        If RadioButtonGD.Checked Then
            Return True
        End If
        Dim consulta As String
        ' isnull returns 0 when the header has no detail lines, so a zero header value then
        ' matches.
        consulta = "select isnull(sum(ImpuestoValor),0) SumaImp from compdocdetalle where IdCabeza = @IdCabeza"
        Call Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = String.Format(consulta)
        Cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        Cmd.Connection = Conn
        Dim Reader As SqlClient.SqlDataReader
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            ' The header value is compared unrounded, but the tolerance uses its rounded value.
            If Math.Abs(CDbl(TxtEspecifico.Text) - IIf(DBNull.Value.Equals(Reader("SumaImp")), 0, Reader("SumaImp"))) > (Math.Round(CDbl(TxtEspecifico.Text)) * xRangoTolerancia / 100) Then
                Verifica_Especifico = False
            Else
                Verifica_Especifico = True
            End If
        Else
            Verifica_Especifico = True
        End If
        Reader.Close()
        Call Cierra_Coneccion()
    End Function
    Private Function Verifica_Exento() As Boolean
        Dim xResultadoExento As Double
        'Si es libro de compra solo contable no tiene valores en linea exenta
        If objTipoDoc.ZLibro = "LCO" Then
            Verifica_Exento = True
            Exit Function
        End If

        If RadioButtonGD.Checked Then
            Verifica_Exento = True
            Exit Function
        End If

        Dim consulta As String
        ' Only lines marked LineaExenta = 'Si' count toward the exempt total.
        consulta = "select isnull(sum(SubTot),0) SumaImp from compdocdetalle where IdCabeza = @IdCabeza and LineaExenta='Si'"
        Call Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = String.Format(consulta)
        Cmd.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        Cmd.Connection = Conn
        Dim Reader As SqlClient.SqlDataReader
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            ' The difference is rounded before the comparison. Example: Exento 500 and a line sum
            ' of 495,2 give Round(4,8) = 5. With a 1% tolerance, 5 is not greater than 5, so the
            ' check passes.
            xResultadoExento = Math.Round(CDbl(TxtExento.Text) - CDbl(Reader("SumaImp")))
            If Math.Abs(xResultadoExento) > ((CDbl(TxtExento.Text) * xRangoTolerancia / 100)) Then
                Verifica_Exento = False
            Else
                Verifica_Exento = True
            End If
        Else
            Verifica_Exento = True
        End If
        Reader.Close()
        Call Cierra_Coneccion()
    End Function
#End Region

End Class
