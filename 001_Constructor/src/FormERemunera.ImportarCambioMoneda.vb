' Handles importing a payroll download into the open document and keeps its exchange-rate fields
' in step with the chosen currency and date. The import button checks approval state, accounting
' export and document id, asks for confirmation, then runs a stored procedure keyed by client,
' company, @Obra, year, month and header id, and refreshes the form. calcularcambio looks up rates
' for the currency and date, then either fills the rate boxes or opens a panel for manual entry.
' The manual-entry accept button relies on parEmpresa as set by the last lookup. Option Compare
' Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient

Partial Public Class FormERemunera
    Inherits System.Windows.Forms.Form

    Private Sub ButtomImportar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtomImportar2.Click

        ' An approved document stops the import before any database work.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            Dim yy As Long
            yy = MsgBox("Documento Aprobado. No se puede continuar.")
            Exit Sub
        End If
        ' Val gives 0 for empty or non-numeric text, so only a nonzero accounting header id counts
        ' as exported.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            Dim yy As Long
            yy = MsgBox("Documento exportado a Contabilidad. Debe eliminar exportacion para continuar.")
            Exit Sub
        End If
        ' With no saved document id the procedure has no header to attach rows to, so the import
        ' exits silently.
        If Val(TxtIdRemun.Text) = 0 Then Exit Sub

        ' The prompt shows month then year, unpadded, separated by a slash.
        Dim resp As Integer = MsgBox("Esta opción eliminara los registros de la actual descarga. ¿ Esta seguro de Importar" & ": " & CStr(Month(VELTEVIK_Fecha)).ToString & "/" & CStr(Year(VELTEVIK_Fecha)).ToString, MsgBoxStyle.YesNo)

        If resp = MsgBoxResult.No Then
            Exit Sub
        End If

        ''Rutina de GRABACION

        Try

            ' The shared Conn opened here is closed after the Try block, so it is closed on
            ' failure as well.
            Call Abre_Coneccion(False)

            Dim cm As New SqlClient.SqlCommand("torverex_remDescargaRemuCR_Grabar", Conn)

            cm.CommandType = CommandType.StoredProcedure

            Dim prCliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            prCliente.Value = VELTEVIK_Cliente
            cm.Parameters.Add(prCliente)

            Dim prEmpresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            prEmpresa.Value = VELTEVIK_Empresa
            cm.Parameters.Add(prEmpresa)

            Dim prObra As New SqlParameter("@Obra", SqlDbType.VarChar, 20)
            prObra.Value = VELTEVIK_Obra
            cm.Parameters.Add(prObra)

            Dim prAño As New SqlParameter("@ano", SqlDbType.BigInt)
            ' Year and month come from VELTEVIK_Fecha, not from DTPFecha, matching the period shown in
            ' the confirmation.
            prAño.Value = Year(VELTEVIK_Fecha)
            cm.Parameters.Add(prAño)

            Dim prMes As New SqlParameter("@mes", SqlDbType.BigInt)
            prMes.Value = Month(VELTEVIK_Fecha)
            cm.Parameters.Add(prMes)

            Dim prIdc As New SqlParameter("@Idcabezera", SqlDbType.BigInt)
            prIdc.Value = Val(TxtIdRemun.Text)
            cm.Parameters.Add(prIdc)

            Dim dr As SqlDataReader
            ' ExecuteReader runs the procedure; any rows it returns are not read.
            dr = cm.ExecuteReader()

            MsgBox("Se realizo Importacion con Exito")
            ' Totals are recalculated before the fields are reloaded; neither runs if the
            ' procedure throws.
            Suma()
            Llena_Campos()

        Catch ex As Exception
            ' Any failure shows the full exception text and skips the refresh.
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormularioAyuda As New FormAAyuda
        ' The help form reads VELTEVIK_LlaveActual to find this screen, so it must be set before Show.
        VELTEVIK_LlaveActual = "FormERemunera"
        FormularioAyuda.Show()
    End Sub

    Private Sub calcularcambio()
        ' An empty currency means no conversion, so the rate falls back to 1.
        If TxtMoneda.Text <> "" Then
            Call Abre_Coneccion(False)
            Dim cm As New SqlClient.SqlCommand
            cm.CommandText = "EXEC TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha"
            cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cm.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            ' CStr renders the date in the current culture's format.
            cm.Parameters.AddWithValue("@Fecha", CStr(DTPFecha.Value))
            cm.Connection = Conn
            Dim dr As SqlDataReader
            dr = cm.ExecuteReader
            ' With no row, parEmpresa, parDoc and CambioAMonedaEmp keep their earlier values, and
            ' the check below uses those; DBNull becomes "".
            If dr.Read Then
                parEmpresa = IIf(System.DBNull.Value.Equals(dr("parEmpresa")) = True, "", dr("parEmpresa"))
                parDoc = IIf(System.DBNull.Value.Equals(dr("parDoc")) = True, "", dr("parDoc"))
                CambioAMonedaEmp = IIf(System.DBNull.Value.Equals(dr("CombioAMonedaEmp")) = True, "", dr("CombioAMonedaEmp"))
            End If
            dr.Close()
            Call Cierra_Coneccion()
            ' A negative or missing rate clears the fields and opens the panel so the parity is
            ' typed by hand.
            If CStr(parDoc) = "" OrElse CStr(CambioAMonedaEmp) = "" OrElse Val(CambioAMonedaEmp) < 0 Then
                TxtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True
            Else
                ' The raw value is stored and then reformatted; N8 gives eight decimals with
                ' culture group separators.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")
                TxtParidad.Text = CDbl(parDoc)
                TxtParidad.Text = CDbl(TxtParidad.Text).ToString("N6")
                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N6")
            End If
        Else
            TxtCambio.Text = 1
        End If

    End Sub

    Private Sub BotonAceptarParidadDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonAceptarParidadDoc.Click
        ' Non-numeric input leaves the panel open for another try.
        If IsNumeric(TxtParidad.Text) = False Then
            MessageBox.Show("Ingrese valores numéricos")
            Exit Sub
        End If
        ' For example, a parity of 800 with parEmpresa 2 yields 400.00000000.
        TxtCambioAMonedaEmp.Text = (CDbl(TxtParidad.Text) / CDbl(parEmpresa)).ToString("N8") 'cambio de moneda de la empresa a moneda de validacion.
        TxtCambio.Text = CDbl(TxtParidad.Text).ToString("N8")
        PanelParidadDoc.Visible = False

    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim FormularioAyuda As New FormBGlosas
        ' If the dialog sets nothing, TxtMoneda becomes empty, and calcularcambio then sets the
        ' rate to 1.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12    'Tabla de Moneda 
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks until the dialog closes, so the selection is read only afterwards.
        FormularioAyuda.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1
        calcularcambio()
    End Sub

    Private Sub DTPFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPFecha.ValueChanged
        ' Every date change queries the rate again for the new date.
        calcularcambio()

    End Sub
End Class
