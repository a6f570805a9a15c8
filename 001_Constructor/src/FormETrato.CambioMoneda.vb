' Prints a consumption report, checks whether a summary period already covers the emission date,
' and works out exchange rates for the chosen currency. calcularcambio sends the client, company,
' currency and emission date to a stored procedure and keeps the results in the shared fields
' parEmpresa, parDoc and CambioAMonedaEmp. When it finds no usable rate, it shows a panel where
' the user types the parity, and BotonAceptarParidadDoc_Click divides that parity by the
' parEmpresa value read earlier. The rate is recalculated whenever a currency is picked or the
' emission date changes. Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text
Imports Infragistics.Excel
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Partial Public Class FormETrato
    Inherits System.Windows.Forms.Form

    Private Sub ButtonImpInforme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImpInforme.Click
        Dim Reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim ConInf As New CrystalDecisions.Shared.ConnectionInfo
        Dim Crinf As CrystalDecisions.Shared.TableLogOnInfo
        Dim MiForm As New FormInformes

        Reporte.Load(VELTEVIK_RutaInformes & "\Inf_ConsumosxUbic.rpt")
        Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        ' Each table gets the configured server, database and credentials, and its location is
        ' pointed at that database's dbo schema, so the report runs against the current connection
        ' rather than whatever the .rpt file stores.
        For Each Tabla In Reporte.Database.Tables
            With ConInf
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Crinf = Tabla.LogOnInfo
            Crinf.ConnectionInfo = ConInf
            Tabla.ApplyLogOnInfo(Crinf)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next
        Reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Reporte.SetParameterValue("@Obra", TxtObra.Text)
        Reporte.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
        Reporte.SetParameterValue("@Partida", TxtPartida.Text)
        Reporte.SetParameterValue("@IdDet", Val(TxtIdDet.Text))
        Reporte.SetParameterValue("@IdRec", TxtIdRec.Text)
        Reporte.SetParameterValue("@IdAnalisis", Val(TxtIdAnalisis.Text))
        ' This fixed range is wide enough to cover all records, so only the other parameters
        ' filter the report.
        Reporte.SetParameterValue("@Desde", "01/01/2000")
        Reporte.SetParameterValue("@Hasta", "01/01/2050")
        MiForm.CrystalReportViewer1.ReportSource = Reporte
        MiForm.ShowDialog()
        ' ShowDialog is modal, so the viewer is disposed and the report closed only after the user
        ' shuts the viewer.
        MiForm.Dispose()
        Reporte.Close()
        Reporte.Dispose()
    End Sub
    ''' <summary>
    ''' Returns True when no TratoResumen row for this client, company and obra has a DESDE to HASTA
    ''' period containing the emission date, and False when one does. On an exception it shows the
    ''' error and returns the default False.
    ''' </summary>
    Private Function VERIFICA_LLSS() As Boolean
        Try
            ModuloConstructor.Abre_Coneccion(False)
            Dim Comando5 As New SqlCommand
            Dim lector5 As SqlDataReader

            Comando5.CommandText = String.Format("SELECT * FROM TratoResumen WHERE CLIENTE=@Cliente AND EMPRESA=@Empresa AND OBRA=@Obra AND DESDE<=convert(datetime,@Fecha, 103) AND HASTA>=convert(datetime,@Fecha, 103)")
            Comando5.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comando5.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comando5.Parameters.AddWithValue("@Obra", TxtObra.Text)
            ' The date goes as text and SQL style 103 reads it as day/month/year, so the match
            ' holds only when CStr of the date yields that order.
            Comando5.Parameters.AddWithValue("@Fecha", CStr(DTPFEmision.Value))
            Comando5.Connection = Conn
            lector5 = Comando5.ExecuteReader()
            ' Only whether any row exists matters; no column is read.
            If lector5.Read() Then
                VERIFICA_LLSS = False
            Else
                VERIFICA_LLSS = True
            End If
            lector5.Close()
            ModuloConstructor.Cierra_Coneccion()
        Catch ex As System.Exception
            ModuloConstructor.Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim miform As FormAAyuda = New FormAAyuda
        VELTEVIK_LlaveActual = "FormETrato"
        miform.Show()
    End Sub

    Private Sub ComboModoTrato_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboModoTrato.SelectedIndexChanged
        ' Under Option Compare Text this match ignores case.
        If ComboModoTrato.Text = "FP-Fuera de Ppto." Then
            ButtonAyudaRecurso.Visible = True
        Else
            ButtonAyudaRecurso.Visible = False
        End If
    End Sub

#Region "Calcular Cambio"
    ''' <summary>
    ''' With an empty currency no query runs and both rates become 1. In every path the method ends
    ''' by setting XInversoCambioAMonedaEmp.
    ''' </summary>
    Private Sub calcularcambio()
        If Not TxtMoneda.Text = "" Then

            ModuloConstructor.Abre_Coneccion(False)
            Dim comando As New SqlCommand
            Dim lector As SqlDataReader = Nothing
            comando.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha")
            comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            comando.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            comando.Parameters.AddWithValue("@Fecha", CStr(DTPFEmision.Value))
            comando.Connection = Conn
            Try
            lector = comando.ExecuteReader()

            ' If no row is read, parDoc and CambioAMonedaEmp are cleared so no rate from the
            ' previous call is reused; parEmpresa keeps its value.
            If lector.Read = True Then
                ' DBNull values become empty strings, and for parDoc or the rate an empty string
                ' sends the flow to the manual parity panel below.
                parEmpresa = IIf((DBNull.Value.Equals(lector("parEmpresa"))), "", lector("parEmpresa"))
                parDoc = IIf((DBNull.Value.Equals(lector("parDoc"))), "", lector("parDoc"))
                CambioAMonedaEmp = IIf((DBNull.Value.Equals(lector("CombioAMonedaEmp"))), "", lector("CombioAMonedaEmp"))
            Else
                parDoc = ""
                CambioAMonedaEmp = ""
            End If
            Finally
                If lector IsNot Nothing Then lector.Close()
                ModuloConstructor.Cierra_Coneccion()
            End Try

            ' A negative or missing rate from the procedure means there is no usable rate, so the
            ' panel asks the user to type the parity by hand.
            If (Val(CambioAMonedaEmp) < 0) OrElse CStr(parDoc) = "" OrElse CStr(CambioAMonedaEmp) = "" Then
                TxtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True
            Else
                ' Both boxes come from parDoc but are shown with different precision; for example,
                ' parDoc 1.5 gives 1.50000000 in TxtCambio and 1.500000 in TxtParidad, using the
                ' current culture's separators.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")
                TxtParidad.Text = CDbl(parDoc)
                TxtParidad.Text = CDbl(TxtParidad.Text).ToString("N6")
                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N6")
            End If
        Else
            ' No currency selected means the company's own currency, so both rates are 1.
            TxtCambio.Text = 1
            TxtCambioAMonedaEmp.Text = 1
        End If
        ' Empty, non-numeric or zero text would break the division, so the inverse falls back to
        ' 1.
        If IsNumeric(TxtCambioAMonedaEmp.Text) AndAlso CDbl(TxtCambioAMonedaEmp.Text) <> 0 Then
            ' The inverse keeps its fraction, e.g. a rate of 0.0025 gives 400 and a rate of 2 gives 0.5.
            XInversoCambioAMonedaEmp = 1 / CDbl(TxtCambioAMonedaEmp.Text)
        Else
            XInversoCambioAMonedaEmp = 1
        End If
    End Sub
#End Region

    Private Sub BotonAceptarParidadDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonAceptarParidadDoc.Click
        If Not IsNumeric(TxtParidad.Text) Then
            MessageBox.Show("Ingrese valores numéricos")
            Return
        End If
        ' The company rate is the typed parity divided by parEmpresa from the last successful
        ' read; for example, a parity of 800 with parEmpresa 2 gives 400.00000000.
        TxtCambioAMonedaEmp.Text = (CDbl(TxtParidad.Text) / CDbl(parEmpresa)).ToString("N8")
        TxtCambio.Text = CDbl(TxtParidad.Text).ToString("N8")
        PanelParidadDoc.Visible = False
    End Sub

    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim formmoneda As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' The glossary dialog is opened in selection mode with key 12, and it returns the choice
        ' through VELTEVIK_varstr1, which is cleared first so an older value is not picked up.
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        formmoneda.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1
        ' The rate depends on the currency, so it is recalculated at once.
        calcularcambio()
    End Sub

    Private Sub DTPFEmision_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFEmision.ValueChanged
        ' The rate also depends on the emission date, so any date change queries it again.
        calcularcambio()
    End Sub

End Class
