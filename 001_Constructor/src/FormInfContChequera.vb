' The form collects an account, a cheque number range and a document type, then prints the
' missing-cheques Crystal report filtered by those values. The account can be typed, picked from
' one of two lookup forms, or found by its correlative. Each route fills TxtCuenta,
' TxtNombreCuenta and widctacont from a stored procedure. Lookup forms exchange data through the
' shared globals VELTEVIK_varstr1, VELTEVIK_varstr2 and VELTEVIK_AccionActual, which are set
' before ShowDialog and read after it returns. Database access opens the shared Conn with
' Abre_Coneccion and closes it with Cierra_Coneccion around each query.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormInfContChequera
    Public MOD_AccionActual As String
    Public MOD_LlaveActual

    ''' <summary>
    ''' Holds the idctacont of the last account loaded. It is 0 after the form loads and after a
    ''' lookup that returns no row. It is not passed to the report.
    ''' </summary>
    Public widctacont As Long

    Private Sub FormInfContChequera_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormInfContChequera_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormInfContChequera_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        widctacont = 0
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        ' The report is built fresh on each click and disposed at the end, so no report state
        ' carries over between prints.
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim TReportes As New FormInformes
        Report.Load(VELTEVIK_RutaInformes & "\" & "Inf_ContChequesFaltantes.rpt")

        ' Logon is set once for the whole report and again for each table below.
        Report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim CrConexionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        ' Each table gets the configured logon and is repointed to VELTEVIK_Conn_bdatos as dbo.<table>,
        ' so the report reads from that database.
        For Each table As CrystalDecisions.CrystalReports.Engine.Table In Report.Database.Tables
            Dim CrTablaLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
            With CrConexionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            CrTablaLogonInfo = table.LogOnInfo
            With CrTablaLogonInfo
                .ConnectionInfo = CrConexionInfo
            End With
            With table
                .ApplyLogOnInfo(CrTablaLogonInfo)
                .LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                .Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
            End With
        Next

        Report.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Report.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Report.SetParameterValue("@Cuenta", TxtCuenta.Text)
        ' Val reads only the leading number: "0015" gives 15, "12a" gives 12, and an empty box
        ' gives 0.
        Report.SetParameterValue("@NInicial", Val(TxtNInicial.Text))
        Report.SetParameterValue("@NFinal", Val(TxtNFinal.Text))
        Report.SetParameterValue("@TCheque", TxtTipoDoc.Text)

        ' ShowDialog blocks until the viewer closes, so the viewer and the report are disposed
        ' only after the user is done with them.
        TReportes.CrystalReportViewer1.ReportSource = Report
        TReportes.ShowDialog()
        TReportes.Dispose()
        Report.Close()
        Report.Dispose()
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim vform As Form
        vform = New FormEPlanCuenta
        ' Clearing the shared strings first means that closing the lookup without a choice leaves
        ' both text boxes empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        vform.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        ' When the account box is empty, Carga_Cuenta does nothing, so widctacont keeps whatever
        ' value it had before.
        Call Carga_Cuenta()

    End Sub

    ''' <summary>
    ''' Runs only for a non-empty account. Only the first row returned is used. The Finally block
    ''' closes the reader and then the connection, even if the query throws.
    ''' </summary>
    Private Sub Carga_Cuenta()

        If TxtCuenta.Text <> "" Then
            Call Abre_Coneccion(False)
            Dim dr As SqlDataReader = Nothing
            Try
            Dim sSQL As New SqlCommand
            sSQL.CommandText = _
                   String.Format("exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Anio, @Cuenta")
            sSQL.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            sSQL.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' Accounts are looked up for the year of VELTEVIK_Fecha only.
            sSQL.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            sSQL.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            sSQL.Connection = Conn
            dr = sSQL.ExecuteReader()
            If dr.Read Then
                ' DBNull in Nombre becomes an empty string, so the text box is never set to
                ' DBNull.
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(dr("idctacont")), "", dr("idctacont"))

            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0
            End If
            Finally
                If dr IsNot Nothing Then dr.Close()
                Call Cierra_Coneccion()
            End Try
        End If
    End Sub

    Private Sub TxtCorrelativo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        ' A zero or non-numeric correlative ("", "0", "abc" all give 0) skips the lookup and
        ' leaves the account fields unchanged.
        If Val(TxtCorrelativo.Text) = 0 Then
            Exit Sub
        End If
        Call Abre_Coneccion(False)
        Dim dr As SqlDataReader = Nothing
        Try
        Dim sSQL As New SqlCommand
        sSQL.CommandText = _
               String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente, @Empresa, @Anio, @Correlativo")
        sSQL.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        sSQL.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        sSQL.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        ' The raw text is sent, not the Val result, so "12a" passes the zero check but is sent as
        ' "12a".
        sSQL.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)
        sSQL.Connection = Conn
        dr = sSQL.ExecuteReader()
        ' A match fills the account code as well as its name, so the report's @Cuenta follows the
        ' correlative.
        If dr.Read Then
            TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
            TxtCuenta.Text = IIf(DBNull.Value.Equals(dr("Cuenta")), "", dr("Cuenta"))
            widctacont = IIf(DBNull.Value.Equals(dr("idctacont")), "", dr("idctacont"))

        Else
            TxtNombreCuenta.Text = ""
            TxtCuenta.Text = ""
            widctacont = 0
        End If
        Finally
            If dr IsNot Nothing Then dr.Close()
            Call Cierra_Coneccion()
        End Try
    End Sub

    Private Sub TxtCuenta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta.LostFocus
        ' Leaving the account box re-reads the name and id for whatever was typed.
        Call Carga_Cuenta()
    End Sub

    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim vform As Form
        ' Works like ButtonAyudaCuenta but uses FormBCuentasContables as the lookup form.
        vform = New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        vform.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        Call Carga_Cuenta()
    End Sub

    Private Sub ButtonAyudaTipoDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaTipoDoc.Click
        Dim vform As Form
        vform = New FormBTipoDocCont
        VELTEVIK_varstr1 = ""
        ' VELTEVIK_LlaveActual is set to 1 before the lookup is shown. Only VELTEVIK_varstr1 is
        ' read back, and there is no database re-check, so cancelling the lookup leaves TxtTipoDoc
        ' empty.
        VELTEVIK_LlaveActual = 1
        VELTEVIK_AccionActual = "Seleccionar"
        vform.ShowDialog()
        TxtTipoDoc.Text = VELTEVIK_varstr1
    End Sub
End Class
