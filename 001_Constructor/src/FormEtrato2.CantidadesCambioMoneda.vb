' Handles part of the FormEtrato2 form: resource and multi-selection lookups, quantity totals,
' report printing, and currency exchange for the document. Dialogs exchange data through shared
' VELTEVIK_ globals. The caller fills them before ShowDialog and reads the returned values once
' the modal dialog closes. Each database step opens the shared Conn with Abre_Coneccion, reads or
' executes, and closes it with Cierra_Coneccion before any follow-up refresh runs. The exchange
' rate is recomputed whenever the currency or the emission date changes. When no usable rate is
' found, PanelParidadDoc opens, and BotonAceptarParidadDoc completes the rate from the entered
' parity. Option Compare Text makes every string comparison in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormEtrato2
    Inherits System.Windows.Forms.Form

#Region " Ayudas "
    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim OpenRec As New FormBRecursos

        ' The return globals are cleared first, so a dialog closed without a choice leaves the
        ' resource boxes empty instead of showing the previous selection.
        VELTEVIK_varstr1 = "" 'Devuelve IdRec
        VELTEVIK_varstr2 = "" 'Devuelve Nombre
        VELTEVIK_varstr3 = "" 'Devuelve UniRec
        VELTEVIK_LlaveActual6 = "" 'Id Recurso
        ' The first entry of aComboTipoUsoRec is passed as a filter key for the resource dialog.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)

        VELTEVIK_AccionActual = "Seleccionar"

        OpenRec.ShowDialog()

        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        ' A newly picked resource resets the analysis id to 0, and Llena_Precio then loads its
        ' price.
        TxtIdAnalisis.Text = 0
        TxtUniRecurso.Text = VELTEVIK_varstr3

        Llena_Precio()

        ' Quantity, budget price and notes only become editable once a resource has been chosen
        ' through the dialog.
        TxtCantRecurso.ReadOnly = False
        TxtPrecioPpto.ReadOnly = False
        TxtNotasRec.ReadOnly = False

    End Sub

    Private Sub ButtonSelecMultiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelecMultiple.Click 'Seleccion Múltiple de Ubicaciones
        Dim OpenUb As New FormBUbicacionesMult
        ' The current area, item, detail, resource and header keys, along with the factor and
        ' price, are handed to the multi-location dialog through globals. The dialog does its own
        ' work, and nothing is read back here.
        VELTEVIK_LlaveActual = TxtCodigoArea.Text
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual4 = TxtIdDet.Text
        VELTEVIK_LlaveActual3 = TxtIdRec.Text

        VELTEVIK_varnum3 = TxtIdAnalisis.Text
        VELTEVIK_varstr1 = LblTipoTrato.Text
        VELTEVIK_varnum1 = TxtNroTratoObra.Text
        VELTEVIK_varnum2 = TxtIdTCabeza.Text
        VELTEVIK_varnum4 = TxtFactor.Text
        VELTEVIK_varnum5 = TxtPrecio.Text

        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        OpenUb.ShowDialog()
    End Sub

    Private Sub ButtonTrSelecMultiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrSelecMultiple.Click 'Seleccion Múltiple de Personas 
        Dim OpenTr As New FormBPersonasMult
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual = TxtIdTCabeza.Text
        VELTEVIK_LlaveActual2 = TxtPrecio.Text
        VELTEVIK_LlaveActual3 = aTipoContrato(0)
        ' The dialog receives the header id, the price, the first contract type and the summed
        ' detail quantity.
        VELTEVIK_varnum1 = TxtSumaCantDet.Text
        VELTEVIK_AccionActual = "Seleccionar"
        OpenTr.ShowDialog()
    End Sub
#End Region

#Region " Llena Campos "
    Private Sub Llena_Solicita()
        Abre_Coneccion(False)
        Dim oConsult As New SqlCommand
        oConsult.CommandText = String.Format("exec TORVEREX_admin_usuarios_Editar @Cliente,@Usuario")
        oConsult.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        oConsult.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        oConsult.Connection = Conn
        Dim Rs As SqlDataReader = oConsult.ExecuteReader
        ' When the user record has no row, TxtDigita keeps its current text. A null name becomes
        ' an empty string.
        If Rs.Read Then
            TxtDigita.Text = IIf(DBNull.Value.Equals(Rs("Nombre")), "", Rs("Nombre"))
        End If
        Rs.Close()
        Cierra_Coneccion()
    End Sub
#End Region

#Region " Boton Imprimir "
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim oReporte As New ReportDocument
        Dim openFormImpre As New FormInformes

        ' The report file is loaded from the configured reports folder.
        oReporte.Load(VELTEVIK_RutaInformes & "\Imp_Trato.rpt")
        oReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim t As Table
        Dim crconnectioninfo As New ConnectionInfo()
        Dim crtableLogoninfo As TableLogOnInfo

        ' Each table of the report gets the configured server, database and credentials, and its
        ' Location is set to database.dbo.table, so the report reads from the current database.
        For Each t In oReporte.Database.Tables
            crconnectioninfo.ServerName = VELTEVIK_Conn_ftp
            crconnectioninfo.DatabaseName = VELTEVIK_Conn_bdatos
            crconnectioninfo.UserID = VELTEVIK_Conn_usuario
            crconnectioninfo.Password = VELTEVIK_Conn_clave

            crtableLogoninfo = t.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crconnectioninfo
            t.ApplyLogOnInfo(crtableLogoninfo)

            t.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            t.Location = VELTEVIK_Conn_bdatos & ".dbo." & t.Name
        Next t

        oReporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        oReporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        oReporte.SetParameterValue("@IdTCabeza", TxtIdTCabeza.Text)
        openFormImpre.CrystalReportViewer1.ReportSource = oReporte
        ' ShowDialog blocks until the viewer closes, so the report is only closed and disposed
        ' after the user is done with it.
        openFormImpre.ShowDialog()
        oReporte.Close()
        oReporte.Dispose()
    End Sub
#End Region

    Private Sub Suma_Cantidades()
        Abre_Coneccion(False)

        Dim oConsult As New SqlCommand
        ' Val turns a non-numeric header id into 0.
        oConsult.CommandText = String.Format("exec TORVEREX_tratocabeza_Suma " & Val(TxtIdTCabeza.Text))
        oConsult.Connection = Conn
        Dim Rs As SqlDataReader = oConsult.ExecuteReader
        If Rs.Read Then
            ' Null sums become 0. The balance is computed from the raw values before they are
            ' formatted. For example, 120.5 and 80.25 give a balance of 40.25, shown as "40.25".
            TxtSumaCantDet.Text = IIf(DBNull.Value.Equals(Rs("SumaCantDet")), 0, Rs("SumaCantDet"))
            TxtSumaCantDetPer.Text = IIf(DBNull.Value.Equals(Rs("SumaCantDetPer")), 0, Rs("SumaCantDetPer"))
            TxtSaldoCant.Text = CDbl(TxtSumaCantDet.Text) - CDbl(TxtSumaCantDetPer.Text)
            TxtTotalUbic.Text = IIf(DBNull.Value.Equals(Rs("TotalUbic")), 0, Rs("TotalUbic"))
            TxtTotalPer.Text = IIf(DBNull.Value.Equals(Rs("TotalPer")), 0, Rs("TotalPer"))
            TxtTotalLlss.Text = IIf(DBNull.Value.Equals(Rs("TotalLlss")), 0, Rs("TotalLlss"))

            ' The detail sums are shown with four decimals and the other totals with two. Group
            ' separators follow the current culture.
            TxtSumaCantDet.Text = CDbl(TxtSumaCantDet.Text).ToString("N4")
            TxtSumaCantDetPer.Text = CDbl(TxtSumaCantDetPer.Text).ToString("N4")
            TxtSaldoCant.Text = CDbl(TxtSaldoCant.Text).ToString("N2")
            TxtTotalUbic.Text = CDbl(TxtTotalUbic.Text).ToString("N2")
            TxtTotalPer.Text = CDbl(TxtTotalPer.Text).ToString("N2")
            TxtTotalLlss.Text = CDbl(TxtTotalLlss.Text).ToString("N2")

        Else
            ' When the procedure returns no row, every total box shows 0.
            TxtSumaCantDet.Text = 0
            TxtSumaCantDetPer.Text = 0
            TxtSaldoCant.Text = 0
            TxtTotalUbic.Text = 0
            TxtTotalPer.Text = 0
            TxtTotalLlss.Text = 0
        End If
        Rs.Close()
        Cierra_Coneccion()

        ' Once any quantity has been recorded on details or persons, the area/item lookup, the
        ' resource lookup and the unit type are locked. This keeps the totals from being orphaned
        ' under a different resource or unit. They unlock again when both sums return to 0.
        If CDbl(TxtSumaCantDet.Text) <> 0 Or CDbl(TxtSumaCantDetPer.Text) <> 0 Then
            ButtonAyudaAreaPartida.Enabled = False
            ButtonAyudaRecurso.Enabled = False
            ComboTipoUnidad.Enabled = False
        Else
            ButtonAyudaAreaPartida.Enabled = True
            ButtonAyudaRecurso.Enabled = True
            ComboTipoUnidad.Enabled = True
        End If
    End Sub

    Private Sub ButtonDistribuirCantPer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDistribuirCantPer.Click
        Abre_Coneccion(False)
        Dim oCommand As New SqlCommand
        ' After the server-side distribution, Llena_Campos reloads the whole form, so the totals
        ' reflect the new split.
        oCommand.CommandText = String.Format("exec TORVEREX_tratocabeza_DistribuirCant " & Val(TxtIdTCabeza.Text))
        oCommand.Connection = Conn
        oCommand.ExecuteNonQuery()
        Cierra_Coneccion()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Leaving the unit type, the budget price or the resource quantity recalculates the unit
    ''' values.
    ''' </summary>
    Private Sub ComboTipoUnidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoUnidad.LostFocus
        Calcula_Unidad()
    End Sub
    Private Sub TxtPrecioPpto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioPpto.LostFocus
        Calcula_Unidad()
    End Sub
    Private Sub TxtCantRecurso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantRecurso.LostFocus
        Calcula_Unidad()
    End Sub


    Private Sub ButtonInicPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInicPartida.Click
        Dim xIdPpto As Long
        ' A work (Obra) must already be selected. Without one, the method stops before opening the
        ' dialog.
        If VELTEVIK_Obra <> "" Then
            Abre_Coneccion(False)
            Dim oConsult As New SqlCommand
            oConsult.CommandText = String.Format("exec TORVEREX_mobras_editar @Cliente,@Empresa,@Obra")
            oConsult.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            oConsult.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            oConsult.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
            oConsult.Connection = Conn
            Dim Rs As SqlDataReader = oConsult.ExecuteReader
            If Rs.Read Then
                ' xIdPpto stays 0 when the work has no row or its budget id is null.
                xIdPpto = IIf(DBNull.Value.Equals(Rs("IdPptoTrabajo")), 0, Rs("IdPptoTrabajo"))
            End If
            Rs.Close()
            Cierra_Coneccion()
        Else
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        Dim FormAreasPartidas As New FormEInicioPartida

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = xIdPpto
        VELTEVIK_LlaveActual3 = TxtCodigoArea.Text
        VELTEVIK_LlaveActual2 = TxtPartida.Text
        VELTEVIK_LlaveActual4 = TxtIdDet.Text
        ' The budget id and the current area, item and detail keys go to FormEInicioPartida
        ' through globals. After the dialog closes, Llena_AreaPartida reloads the area and item
        ' fields.
        FormAreasPartidas.ShowDialog()

        Llena_AreaPartida()
    End Sub

    Private Sub ButtonImpInforme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImpInforme.Click

        Dim oReporte As New ReportDocument
        Dim openFormImpre As New FormInformes

        oReporte.Load(VELTEVIK_RutaInformes & "\Inf_ConsumosxUbic.rpt")
        oReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim t As Table
        Dim crconnectioninfo As New ConnectionInfo()
        Dim crtableLogoninfo As TableLogOnInfo

        For Each t In oReporte.Database.Tables
            crconnectioninfo.ServerName = VELTEVIK_Conn_ftp
            crconnectioninfo.DatabaseName = VELTEVIK_Conn_bdatos
            crconnectioninfo.UserID = VELTEVIK_Conn_usuario
            crconnectioninfo.Password = VELTEVIK_Conn_clave

            crtableLogoninfo = t.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crconnectioninfo
            t.ApplyLogOnInfo(crtableLogoninfo)

            t.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            t.Location = VELTEVIK_Conn_bdatos & ".dbo." & t.Name
        Next t

        oReporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        oReporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        oReporte.SetParameterValue("@Obra", TxtObra.Text)
        oReporte.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
        oReporte.SetParameterValue("@Partida", TxtPartida.Text)
        ' Detail and analysis ids are sent as numbers through Val, so empty text becomes 0.
        oReporte.SetParameterValue("@IdDet", Val(TxtIdDet.Text))
        oReporte.SetParameterValue("@IdRec", TxtIdRec.Text)
        oReporte.SetParameterValue("@IdAnalisis", Val(TxtIdAnalisis.Text))
        ' The fixed date range from 2000 to 2050 lets the report cover consumption on any date in
        ' that span.
        oReporte.SetParameterValue("@Desde", "01/01/2000")
        oReporte.SetParameterValue("@Hasta", "01/01/2050")

        openFormImpre.CrystalReportViewer1.ReportSource = oReporte
        openFormImpre.ShowDialog()
        oReporte.Close()
        oReporte.Dispose()
    End Sub

    Private Sub DTPFEmision_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFEmision.ValueChanged
        ' The crew and the exchange rate both depend on the emission date, so both are refreshed
        ' when it changes.
        Llena_Cuadrilla()
        calcularcambio()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim OpenAyuda As New FormAAyuda
        ' The help form is told which form it is documenting through a global. It opens
        ' non-modally.
        VELTEVIK_LlaveActual = "FormEtrato2"
        OpenAyuda.Show()
    End Sub

    ''' <summary>
    ''' Returns True when no TratoResumen period covering the emission date exists for this client,
    ''' company and work, and False when one does. If an error occurs, the message is shown and the
    ''' function returns the Boolean default, False.
    ''' </summary>
    Private Function VERIFICA_LLSS() As Boolean
        Try
            Abre_Coneccion(False)

            Dim oConsult As New SqlCommand
            ' Style 103 reads @Fecha as dd/mm/yyyy, so the text from CStr(DTPFEmision.Value) must
            ' be in that day-first order.
            oConsult.CommandText = String.Format("SELECT * FROM TratoResumen WHERE CLIENTE=@Cliente AND EMPRESA=@Empresa AND OBRA=@Obra AND DESDE<=convert(datetime,@Fecha, 103) AND HASTA>=convert(datetime,@Fecha, 103)")
            oConsult.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            oConsult.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            oConsult.Parameters.AddWithValue("@Obra", TxtObra.Text)
            oConsult.Parameters.AddWithValue("@Fecha", CStr(DTPFEmision.Value))

            oConsult.Connection = Conn
            Dim Rs As SqlDataReader = oConsult.ExecuteReader
            If Rs.Read Then
                VERIFICA_LLSS = False
            Else
                VERIFICA_LLSS = True
            End If
            Rs.Close()
            Cierra_Coneccion()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub calcularcambio()
        ' Without a currency, both rates fall back to 1.
        If TxtMoneda.Text <> "" Then
            Abre_Coneccion(False)
            Dim oConsul2 As New SqlCommand
            oConsul2.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha")
            oConsul2.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            oConsul2.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            oConsul2.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            oConsul2.Parameters.AddWithValue("@Fecha", CStr(DTPFEmision.Value))
            oConsul2.Connection = Conn
            Dim Rs2 As SqlDataReader = oConsul2.ExecuteReader
            If Rs2.Read Then
                ' Null columns become empty strings. When no row comes back, parEmpresa keeps its
                ' value from an earlier call, and the document parity and rate are cleared.
                parEmpresa = IIf(DBNull.Value.Equals(Rs2("parEmpresa")), "", Rs2("parEmpresa"))
                parDoc = IIf(DBNull.Value.Equals(Rs2("parDoc")), "", Rs2("parDoc"))
                CambioAMonedaEmp = IIf(DBNull.Value.Equals(Rs2("CombioAMonedaEmp")), "", Rs2("CombioAMonedaEmp"))
            Else
                parDoc = ""
                CambioAMonedaEmp = ""
            End If

            Rs2.Close()
            Cierra_Coneccion()

            ' A negative or missing rate from the procedure opens the panel for entering the
            ' parity by hand. The parity and rate boxes are cleared so nothing stale is shown
            ' while the panel is open.
            If Val(CambioAMonedaEmp) < 0 OrElse CStr(parDoc) = "" OrElse CStr(CambioAMonedaEmp) = "" Then
                TxtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True
            Else
                ' In this path the exchange rate and the parity are both taken from parDoc. For
                ' example, "950" shows as 950.00000000 and 950.000000.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")
                TxtParidad.Text = CDbl(parDoc)
                TxtParidad.Text = CDbl(TxtParidad.Text).ToString("N6")

                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N6")
            End If
        Else
            TxtCambio.Text = 1
            TxtCambioAMonedaEmp.Text = 1
        End If

        ' The inverse rate is only updated when a rate is present. A rate of 760 gives about
        ' 0.0013158. A zero rate uses 1, which avoids division by zero. The panel path does not
        ' clear TxtCambioAMonedaEmp, so there the previous rate is still used.
        If TxtCambioAMonedaEmp.Text <> "" Then
            If CDbl(TxtCambioAMonedaEmp.Text) <> 0 Then
                XInversoCambioAMonedaEmp = 1 / CDbl(TxtCambioAMonedaEmp.Text)
            Else
                XInversoCambioAMonedaEmp = 1
            End If
        End If

    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim Open As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' After selection, the chosen code is returned in VELTEVIK_varstr1. An empty result leads
        ' calcularcambio to set both rates to 1.
        VELTEVIK_LlaveActual = 12 'Tipo Moneda
        VELTEVIK_AccionActual = "Seleccionar"
        Open.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1
        calcularcambio()
    End Sub

    Private Sub BotonAceptarParidadDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonAceptarParidadDoc.Click
        If Not IsNumeric(TxtParidad.Text) Then
            MessageBox.Show("Ingrese valores numéricos")
        Else
            ' The document's exchange rate to the company currency is the entered parity divided
            ' by the company parity. For example, a parity of 950 with parEmpresa 1.25 gives
            ' 760.00000000. IsNumeric is checked first, so CDbl only ever sees a number here.
            TxtCambioAMonedaEmp.Text = (CDbl(TxtParidad.Text) / CDbl(parEmpresa)).ToString("N8")
            ' As in the automatic path, the document rate equals the parity. Hiding the panel ends
            ' the manual entry.
            TxtCambio.Text = CDbl(TxtParidad.Text).ToString("N8")
            PanelParidadDoc.Visible = False
        End If
    End Sub

End Class
