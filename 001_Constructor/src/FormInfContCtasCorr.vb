' Collects filters for an account analysis report and shows the report in a Crystal Reports
' viewer. Load sets the defaults. Lookup buttons open modal pick-list forms that trade values
' through shared VELTEVIK_ globals: varstr1 and varstr2 carry the chosen code and name,
' AccionActual is set to "Seleccionar", and LlaveActual carries a key. LostFocus handlers fill in
' names by running stored procedures on the shared Conn, which Abre_Coneccion opens and
' Cierra_Coneccion closes. ButtonImprimir_Click picks a report file by country and folio option,
' points the report tables at the configured database, passes the filters as parameters and shows
' the viewer modally; Option Compare Text makes string comparisons here, Select Case included,
' ignore case.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormInfContCtasCorr

    Public MOD_AccionActual As String
    Public MOD_LlaveActual

    ''' <summary>
    ''' Internal account id from the last account lookup, set to 0 when nothing matched.
    ''' Carga_Cuenta, Carga_Cuenta2 and TxtCorrelativo_LostFocus all write it, so the account looked
    ''' up last decides the key passed to the classifier pick list.
    ''' </summary>
    Public widctacont As Long

    Private Sub FormInfContCtasCorr_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormInfContCtasCorr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfContCtasCorr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TxtAno only displays the working year; no handler here reads it back, so editing it has
        ' no effect.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        widctacont = 0

        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("Todos")
        ComboTipo.Items.Add("Solo pendientes")
        ComboTipo.SelectedIndex = 0

        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Fecha Emision")
        ComboOrden.Items.Add("Rut/Nº Documento")
        ComboOrden.Items.Add("Rut/Fecha Vence")
        ComboOrden.Items.Add("Clasificador/Fecha")
        ' Index 1 makes "Rut/Nº Documento" the default, and as with ComboTipo, the visible text is
        ' what reaches @Orden.
        ComboOrden.SelectedIndex = 1

        ' These strings are converted to dates using the current culture. Day and month are both
        ' 1, so dd/MM and MM/dd readings give the same date for the wide default range.
        DTPFechaInicio.Value = "01/01/2000"
        DTPFechaFin.Value = "01/01/2030"

        ' This check accepts both spellings, as the layout choice in
        ' ButtonImprimir_Click does.
        If VELTEVIK_Pais.ToUpper = "PERU" OrElse VELTEVIK_Pais.ToUpper = "PERÚ" Then
            Label4.Text = "Ruc"
        End If

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim Form As New FormInformes
        Dim crtabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim crConnectionInfo As CrystalDecisions.Shared.ConnectionInfo
        Dim NOMBRE_INFORME As String


        ' Chooses among six report files: the folio option adds "1" to the base name and the
        ' country adds a suffix. For example, a checked box with VELTEVIK_Pais "MEXICO" gives
        ' "\Inf_AnalisisCuenta1_MX.rpt", because the match ignores case; any other country falls
        ' to the plain name.
        If CheckBoxFolio.Checked = False Then
            Select Case VELTEVIK_Pais
                Case "Peru", "Perú"
                    NOMBRE_INFORME = "\Inf_AnalisisCuenta_PE.rpt"
                Case "Mexico"
                    NOMBRE_INFORME = "\Inf_AnalisisCuenta_MX.rpt"
                Case Else
                    NOMBRE_INFORME = "\Inf_AnalisisCuenta.rpt"

            End Select
        Else
            Select Case VELTEVIK_Pais
                Case "Peru", "Perú"
                    NOMBRE_INFORME = "\Inf_AnalisisCuenta1_PE.rpt"
                Case "Mexico"
                    NOMBRE_INFORME = "\Inf_AnalisisCuenta1_MX.rpt"
                Case Else
                    NOMBRE_INFORME = "\Inf_AnalisisCuenta1.rpt"

            End Select
        End If

        ' Every report name starts with a backslash, so VELTEVIK_RutaInformes must not end with one.
        rptDocument.Load(VELTEVIK_RutaInformes + NOMBRE_INFORME)

        ' The report-wide logon is set first, then each table gets the same credentials and a new
        ' location below, so tables saved against another server or database read from the
        ' configured one.
        rptDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        crConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo()

        For Each crtabla In rptDocument.Database.Tables

            With crConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With

            crtableLogoninfo = crtabla.LogOnInfo

            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            crtabla.ApplyLogOnInfo(crtableLogoninfo)
            crtabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Builds a three-part name: database "Conta" and table "Movimientos" give
            ' "Conta.dbo.Movimientos", so every report table is read from the dbo schema.
            crtabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & crtabla.Name
        Next

        rptDocument.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rptDocument.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        ' The year comes from VELTEVIK_Fecha, the same source TxtAno is filled from at load.
        rptDocument.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
        rptDocument.SetParameterValue("@Cuenta", TxtCuenta.Text.Trim)
        rptDocument.SetParameterValue("@Clasificador", TxtClasificador.Text.Trim)
        rptDocument.SetParameterValue("@Rut", TxtRut.Text.Trim)
        rptDocument.SetParameterValue("@Tipo", ComboTipo.Text.Trim)
        ' Val reads the leading number, so "3" gives 3, while an empty or non-numeric month gives
        ' 0.
        rptDocument.SetParameterValue("@Mes", Val(TxtMes.Text.Trim))
        rptDocument.SetParameterValue("@Orden", ComboOrden.Text.Trim)
        rptDocument.SetParameterValue("@Cuenta1", TxtCuenta2.Text.Trim)
        rptDocument.SetParameterValue("@FechaInicio", DTPFechaInicio.Value)
        rptDocument.SetParameterValue("@FechaFin", DTPFechaFin.Value)
        rptDocument.SetParameterValue("@CResultado", TxtCResultado.Text.Trim)
        ' This form always sends 0 for @NroDoc.
        rptDocument.SetParameterValue("@NroDoc", 0)

        Form.CrystalReportViewer1.ReportSource = rptDocument

        ' ShowDialog blocks until the viewer closes, so the viewer form and the report are
        ' disposed only after the user is done with them.
        Form.ShowDialog()
        Form.Dispose()
        rptDocument.Close()
        rptDocument.Dispose()


    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim Formulario As New FormEPlanCuenta
        ' Cleared before the dialog so that values from an earlier lookup are not read back unless
        ' the dialog sets them again.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()

        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2

        ' Re-queries the chosen code so that widctacont and the name match the database. If the
        ' dialog left the code empty, Carga_Cuenta skips the query and widctacont keeps its
        ' previous value.
        Carga_Cuenta()

    End Sub

    Private Sub Carga_Cuenta()
        ' An empty code skips the lookup and leaves the name and widctacont as they were.
        If TxtCuenta.Text <> "" Then
            Abre_Coneccion(False)

            Dim Comando As New SqlCommand

            Comando.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Ano, @Cuenta")
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            Comando.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            Comando.Connection = Conn
            ' Only the first returned row is read. When no row comes back, the name is blanked and
            ' widctacont is reset to 0.
            Dim registro As SqlDataReader = Comando.ExecuteReader()
            If registro.Read() Then

                TxtNombreCuenta.Text = IIf(IsDBNull(registro("Nombre")) = True, "", registro("Nombre"))
                widctacont = IIf(IsDBNull(registro("idctacont")) = True, "", registro("idctacont"))

            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0
            End If
            registro.Close()
            Cierra_Coneccion()

        End If

    End Sub
    ''' <summary>
    ''' Same lookup as Carga_Cuenta, but for the second account field: it fills TxtNombreCuenta2
    ''' while writing the same widctacont.
    ''' </summary>
    Private Sub Carga_Cuenta2()
        If TxtCuenta2.Text <> "" Then
            Abre_Coneccion(False)

            Dim Comando As New SqlCommand

            Comando.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Ano, @Cuenta")
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            Comando.Parameters.AddWithValue("@Cuenta", TxtCuenta2.Text)
            Comando.Connection = Conn
            Dim registro As SqlDataReader = Comando.ExecuteReader()
            If registro.Read() Then

                TxtNombreCuenta2.Text = IIf(IsDBNull(registro("Nombre")) = True, "", registro("Nombre"))
                widctacont = IIf(IsDBNull(registro("idctacont")) = True, "", registro("idctacont"))

            Else
                TxtNombreCuenta2.Text = ""
                widctacont = 0
            End If
            registro.Close()
            Cierra_Coneccion()

        End If

    End Sub
    Private Sub ButtonAyudaRut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRut.Click

        Dim Formulario As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        ' The current text goes to the person pick list in VELTEVIK_LlaveActual3, while
        ' LlaveActual and varnum1 are reset. The returned RUT goes straight into TxtRut without
        ' the ChequeaRut pass that LostFocus applies.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        Formulario.ShowDialog()

        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2

    End Sub

    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus

        If TxtRut.Text <> "" Then
            ' The text is replaced with ChequeaRut's result before the query, so the lookup and
            ' the box both use that form.
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Abre_Coneccion(False)

            Dim Comando As New SqlCommand
            ' The third procedure argument is passed as a literal empty string, so only the RUT is
            ' matched here.
            Comando.CommandText = String.Format("exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut")
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@Rut", TxtRut.Text)
            Comando.Connection = Conn
            Dim registro As SqlDataReader = Comando.ExecuteReader()
            If registro.Read() Then

                TxtNombre.Text = IIf(IsDBNull(registro("Nombre")) = True, "", registro("Nombre"))
            Else
                TxtNombre.Text = ""
            End If
            registro.Close()
            Cierra_Coneccion()

        End If

    End Sub

    Private Sub TxtCorrelativo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus

        ' Through Val, blank, "0" or non-numeric input skips the lookup: "12" searches correlative
        ' 12, but "abc" does nothing.
        If Val(TxtCorrelativo.Text) <> 0 Then
            Abre_Coneccion(False)

            Dim Comando As New SqlCommand
            Comando.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente, @Empresa, @Ano, @Correlativo")
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Comando.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            ' The raw text, not the Val result, is sent as @Correlativo.
            Comando.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)
            Comando.Connection = Conn
            Dim registro As SqlDataReader = Comando.ExecuteReader()
            If registro.Read() Then

                ' A match fills both the account code and its name from the correlative,
                ' overriding whatever was typed in TxtCuenta.
                TxtNombreCuenta.Text = IIf(IsDBNull(registro("Nombre")) = True, "", registro("Nombre"))
                TxtCuenta.Text = IIf(IsDBNull(registro("Cuenta")) = True, "", registro("Cuenta"))
                widctacont = IIf(IsDBNull(registro("idctacont")) = True, "", registro("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
            End If
            registro.Close()
            Cierra_Coneccion()

        End If

    End Sub

    Private Sub ButtonAyudaClasificador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificador.Click
        Dim Formulario As New FormEPlanCtaClasif
        VELTEVIK_AccionActual = "Seleccionar"
        ' The classifier pick list gets widctacont as its key, so it reflects whichever account
        ' lookup ran last, or 0 if none matched.
        VELTEVIK_LlaveActual = widctacont
        Formulario.ShowDialog()
    End Sub

    ''' <summary>
    ''' Leaving the account box re-runs the lookup, so a typed code gets its name and widctacont
    ''' without using a pick list.
    ''' </summary>
    Private Sub TxtCuenta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta.LostFocus
        Carga_Cuenta()
    End Sub

    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim Formulario As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1

        TxtNombreCuenta.Text = VELTEVIK_varstr2
        ' The name is first taken from the dialog, then overwritten by Carga_Cuenta's query when
        ' the code is not empty.
        Carga_Cuenta()

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub ButtonAyudaCResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim Formulario As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()

        ' Only the code comes back from this pick list; no name field or lookup follows.
        TxtCResultado.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyudaCuenta2_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuenta2.Click
        Dim Formulario As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()

        TxtCuenta2.Text = VELTEVIK_varstr1
        TxtNombreCuenta2.Text = VELTEVIK_varstr2

        ' Mirrors ButtonAyudaCuenta_Click for the second account, which is sent to the report as
        ' @Cuenta1.
        Carga_Cuenta2()
    End Sub

    Private Sub ButtonAyudaCuentaA2_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCuentaA2.Click
        Dim Formulario As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario.ShowDialog()
        TxtCuenta2.Text = VELTEVIK_varstr1

        TxtNombreCuenta2.Text = VELTEVIK_varstr2
        Carga_Cuenta2()
    End Sub

    Private Sub ButtonAyudaClasificador2_Click(sender As Object, e As EventArgs)
        Dim Formulario As New FormEPlanCtaClasif
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = widctacont
        Formulario.ShowDialog()
    End Sub

    ''' <summary>
    ''' Like TxtCuenta_LostFocus, this also updates widctacont, so tabbing out of the second account
    ''' changes the classifier key.
    ''' </summary>
    Private Sub TxtCuenta2_LostFocus(sender As Object, e As EventArgs) Handles TxtCuenta2.LostFocus
        Carga_Cuenta2()
    End Sub
End Class
