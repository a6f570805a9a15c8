' Opens lookup pickers and prints reports for a form whose tabs each hold work, person, area or
' item fields. Each picker handler clears shared VELTEVIK_ globals, shows a modal search form,
' then copies the globals it hands back into that tab's text boxes, so the globals must be reset
' before ShowDialog and read after it. The RUT boxes query the person stored procedure when they
' lose focus, using the shared connection opened by Abre_Coneccion and released by
' Cierra_Coneccion. The two print buttons point every table of a Crystal report at the configured
' server and database, fill its parameters and show it in FormInformes. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class FormInfTrato
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the budget list report for the current budget (wppto), filtered by the area typed on
    ''' tab 7.
    ''' </summary>
    Private Sub ButtonImprimir7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir7.Click

        Dim ReportDoc As New ReportDocument
        Dim ViewerForm As New FormInformes
        Dim discretCI As New ConnectionInfo
        Dim logonInfo As TableLogOnInfo
        Dim tbl As Table

        ' The .rpt file is read from the folder in VELTEVIK_RutaInformes, so that folder must
        ' contain it.
        ReportDoc.Load(VELTEVIK_RutaInformes & "\Inf_TratosListaPpto.rpt")
        ReportDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        '' aqui se rellenan las tablas
        For Each tbl In ReportDoc.Database.Tables
            ' One ConnectionInfo object is refilled with the same server, database, user and
            ' password on each pass and applied to every table in turn.
            discretCI.ServerName = VELTEVIK_Conn_ftp
            discretCI.DatabaseName = VELTEVIK_Conn_bdatos
            discretCI.UserID = VELTEVIK_Conn_usuario 'UserID
            discretCI.Password = VELTEVIK_Conn_clave 'Password
            ' The table's current logon info is fetched, its connection swapped for discretCI, and
            ' the result applied back with ApplyLogOnInfo.
            logonInfo = tbl.LogOnInfo
            logonInfo.ConnectionInfo = discretCI
            tbl.ApplyLogOnInfo(logonInfo)
            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Location is rebuilt as database.dbo.table, so a table T in database B reads from
            ' B.dbo.T whatever location was stored in the report.
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name
        Next tbl

        ' Parameter names must match those defined in the report exactly.
        ReportDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        ReportDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        ReportDoc.SetParameterValue("@IdPpto", wppto)
        ReportDoc.SetParameterValue("@CodigoArea", TxtCodigoArea7.Text)
        ' Partida and Codigo are sent as empty strings, so this button supplies no filter value
        ' for them.
        ReportDoc.SetParameterValue("@Partida", "")
        ReportDoc.SetParameterValue("@Moneda", VELTEVIK_Moneda)
        ReportDoc.SetParameterValue("@Codigo", "")
 
        ViewerForm.CrystalReportViewer1.ReportSource = ReportDoc
        ' ShowDialog blocks until the viewer closes, so Close and Dispose release the report only
        ' after the user is done with it.
        ViewerForm.ShowDialog()
        ReportDoc.Close()
        ReportDoc.Dispose()

    End Sub

    ''' <summary>
    ''' Works out two code lengths from the options table: wLTot is the full account code length
    ''' across all configured levels, and wLCod is the length up to the level that holds accounts.
    ''' </summary>
    Private Sub Calcula_Codigo_Cuenta()

        '' aqui va la secuencia de calcular el codigo de la cuenta
        Dim cn1 As Long = Lee_Opciones("RecCantNiveles")
        Dim cn2 As Long = Lee_Opciones("RecCantNivel1")
        Dim cn3 As Long = Lee_Opciones("RecCantNivel2")
        Dim cn4 As Long = Lee_Opciones("RecCantNivel3")
        Dim cn5 As Long = Lee_Opciones("RecCantNivel4")
        Dim cn6 As Long = Lee_Opciones("RecCantNivel5")
        Dim wNiv As Long

        wNiv = Lee_Opciones("RecNivelCuenta")
        ' Example: with RecCantNiveles 3 and level widths 1, 2 and 3, wLTot = 1+2+3 = 6. A level
        ' count outside 1 to 5 leaves wLTot unchanged.
        If cn1 = 1 Then wLTot = cn2
        If cn1 = 2 Then wLTot = cn2 + cn3
        If cn1 = 3 Then wLTot = cn2 + cn3 + cn4
        If cn1 = 4 Then wLTot = cn2 + cn3 + cn4 + cn5
        If cn1 = 5 Then wLTot = cn2 + cn3 + cn4 + cn5 + cn6
        ' Example: with RecNivelCuenta 2 and the same widths, wLCod = 1+2 = 3. A level outside 1
        ' to 5 leaves wLCod unchanged.
        If wNiv = 1 Then wLCod = cn2
        If wNiv = 2 Then wLCod = cn2 + cn3
        If wNiv = 3 Then wLCod = cn2 + cn3 + cn4
        If wNiv = 4 Then wLCod = cn2 + cn3 + cn4 + cn5
        If wNiv = 5 Then wLCod = cn2 + cn3 + cn4 + cn5 + cn6

    End Sub

    '' tab 1
    Private Sub ButtonAyudaObra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra1.Click
        ' The shared result strings are cleared before the modal work picker opens, so the boxes
        ' show only what this picker hands back in varstr1 (code) and varstr2 (name).
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra1.Text = VELTEVIK_varstr1
        TxtNombreObra1.Text = VELTEVIK_varstr2
    End Sub

    '' tab 2
    Private Sub ButtonAyudaObra2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra2.Click
        ' Same work picker flow as tab 1, writing into the tab 2 boxes.
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra2.Text = VELTEVIK_varstr1
        TxtNombreObra2.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyudaPersona2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona2.Click
        Dim myForm As New FormBPersonas
        ' VELTEVIK_varnum1 starts at 0, so closing the person picker without choosing sets IdPer to 0
        ' and blanks RUT and name. Whatever was typed in the RUT box is overwritten.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' The "Proveedor" key is handed to the person picker in VELTEVIK_LlaveActual along with
        ' the "Seleccionar" action.
        VELTEVIK_LlaveActual = "Proveedor"
        ' The RUT currently typed is handed to the person picker through VELTEVIK_LlaveActual3 before
        ' it opens.
        VELTEVIK_LlaveActual3 = TxtRut2.Text
        myForm.ShowDialog()
        ' The numeric ID returned through VELTEVIK_varnum1 is converted implicitly to text here.
        TxtIdPer2.Text = VELTEVIK_varnum1
        TxtRut2.Text = VELTEVIK_varstr1
        TxtNombrePer2.Text = VELTEVIK_varstr2
    End Sub

    '' Tab 3
    Private Sub ButtonAyudaObra3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra3.Click
        ' Same work picker flow, writing into the tab 3 boxes.
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra3.Text = VELTEVIK_varstr1
        TxtNombreObra3.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Same work picker flow, writing into the tab 4 boxes.
    ''' </summary>
    Private Sub ButtonAyudaObra4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra4.Click
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra4.Text = VELTEVIK_varstr1
        TxtNombreObra4.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Same person picker flow as tab 2, using the tab 4 RUT, id and name boxes.
    ''' </summary>
    Private Sub ButtonAyudaPersona4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona4.Click
        Dim myForm As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        VELTEVIK_LlaveActual3 = TxtRut4.Text
        myForm.ShowDialog()
        TxtIdPer4.Text = VELTEVIK_varnum1
        TxtRut4.Text = VELTEVIK_varstr1
        TxtNombrePer4.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Same work picker flow, writing into the tab 5 boxes.
    ''' </summary>
    Private Sub ButtonAyudaObra5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra5.Click
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra5.Text = VELTEVIK_varstr1
        TxtNombreObra5.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Same work picker flow, writing into the tab 6 boxes.
    ''' </summary>
    Private Sub ButtonAyudaObra6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra6.Click
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra6.Text = VELTEVIK_varstr1
        TxtNombreObra6.Text = VELTEVIK_varstr2
    End Sub

    '' tab 8
    Private Sub ButtonAyudaObra8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra8.Click
        ' Same work picker flow, writing into the tab 8 boxes.
        Dim myForm As New FormBObras
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtObra8.Text = VELTEVIK_varstr1
        TxtNombreObra8.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Same person picker flow as tab 2, using the tab 8 RUT, id and name boxes.
    ''' </summary>
    Private Sub ButtonAyudaPer8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPer8.Click
        Dim myForm As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        VELTEVIK_LlaveActual3 = TxtRut8.Text
        myForm.ShowDialog()
        TxtIdPer8.Text = VELTEVIK_varnum1
        TxtRut8.Text = VELTEVIK_varstr1
        TxtNombrePersona8.Text = VELTEVIK_varstr2
    End Sub

 
    ''' <summary>
    ''' Looks up the person whose RUT was typed in tab 2 and fills the id and name, or resets them
    ''' when the RUT is blank or not found.
    ''' </summary>
    Private Sub TxtRut2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut2.LostFocus
        Dim cm1 As SqlCommand


        If TxtRut2.Text <> "" Then

            ' Left-pads the RUT with zeros toward ten characters. For example, "1234567" (7 chars)
            ' gets "000" and becomes "0012345678"-style length 10. The pad source holds eight
            ' zeros, so at most eight are added, and text of ten or more characters is left as is.
            TxtRut2.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut2.Text))) & TxtRut2.Text

            ' Opens the shared connection Conn, which the command below uses and Cierra_Coneccion
            ' closes afterwards.
            Call Abre_Coneccion(False)

            cm1 = New SqlCommand

            ' The procedure gets client, company, an empty third argument and the padded RUT. The
            ' values are passed as parameters, not concatenated into the SQL text.
            cm1.CommandText = "exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut"
            cm1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cm1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cm1.Parameters.AddWithValue("@Rut", TxtRut2.Text)

            cm1.Connection = Conn

            Dim dr1 As SqlDataReader = cm1.ExecuteReader()

            ' Only the first returned row is used. Any further rows are ignored.
            If dr1.Read Then
                ' DBNull columns become empty strings. Otherwise the database value is converted
                ' implicitly to text.
                TxtIdPer2.Text = IIf(System.DBNull.Value.Equals(dr1("IdPer")) = True, "", dr1("IdPer"))
                TxtNombrePer2.Text = IIf(System.DBNull.Value.Equals(dr1("Nombre")) = True, "", dr1("Nombre"))
            Else
                ' When no row comes back, the user is told, the id is set to 0 and the name is
                ' cleared, but the padded RUT stays in the box.
                MsgBox("Cliente No existe.")
                TxtIdPer2.Text = 0
                TxtNombrePer2.Text = ""
            End If

            dr1.Close()

            ' The reader is closed before the shared connection is released.
            Call Cierra_Coneccion()

        Else
            ' A blank RUT skips the database and resets the id to 0 and the name to empty.
            TxtIdPer2.Text = 0
            TxtNombrePer2.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same lookup as tab 2, for the tab 4 RUT, id and name boxes.
    ''' </summary>
    Private Sub TxtRut4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut4.LostFocus
        Dim cm0 As SqlCommand


        If TxtRut4.Text <> "" Then

            TxtRut4.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut4.Text))) & TxtRut4.Text

            Call Abre_Coneccion(False)

            cm0 = New SqlCommand
            cm0.CommandText = "exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut"
            cm0.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cm0.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cm0.Parameters.AddWithValue("@Rut", TxtRut4.Text)
            cm0.Connection = Conn
            Dim dr0 As SqlDataReader = cm0.ExecuteReader()
            If dr0.Read Then
                TxtIdPer4.Text = IIf(System.DBNull.Value.Equals(dr0("IdPer")) = True, "", dr0("IdPer"))
                TxtNombrePer4.Text = IIf(System.DBNull.Value.Equals(dr0("Nombre")) = True, "", dr0("Nombre"))
            Else
                MsgBox("Cliente No existe.")
                TxtIdPer4.Text = 0
                TxtNombrePer4.Text = ""
            End If
            dr0.Close()
            Call Cierra_Coneccion()
        Else
            TxtIdPer4.Text = 0
            TxtNombrePer4.Text = ""
        End If

    End Sub

 
    ''' <summary>
    ''' Same lookup as tab 2, for the tab 8 RUT and the tab 8 id and name boxes.
    ''' </summary>
    Private Sub TxtRut8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut8.LostFocus
        Dim cm8 As SqlCommand

        If TxtRut8.Text <> "" Then

            TxtRut8.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(TxtRut8.Text))) & TxtRut8.Text

            Call Abre_Coneccion(False)

            cm8 = New SqlCommand
            cm8.CommandText = "exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut"
            cm8.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cm8.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cm8.Parameters.AddWithValue("@Rut", TxtRut8.Text)
            cm8.Connection = Conn
            Dim dr8 As SqlDataReader = cm8.ExecuteReader()
            If dr8.Read Then
                TxtIdPer8.Text = IIf(System.DBNull.Value.Equals(dr8("IdPer")) = True, "", dr8("IdPer"))
                TxtNombrePersona8.Text = IIf(System.DBNull.Value.Equals(dr8("Nombre")) = True, "", dr8("Nombre"))
            Else
                MsgBox("Cliente No existe.")
                TxtIdPer8.Text = 0
                TxtNombrePersona8.Text = ""
            End If
            dr8.Close()
            Call Cierra_Coneccion()
        Else
            TxtIdPer8.Text = 0
            TxtNombrePersona8.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Area picker for tab 5, which returns the area code in varstr1 and its name in varstr2.
    ''' </summary>
    Private Sub ButtonAyudaArea5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaArea5.Click
        Dim myForm As New FormBArea
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' The area picker gets the current budget ID through VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = wppto
        myForm.ShowDialog()

        TxtCodigoArea5.Text = VELTEVIK_varstr1
        TxtNombreArea5.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonAyudaArea7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaArea7.Click
        Dim myForm As New FormBArea
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = wppto
        myForm.ShowDialog()

        TxtCodigoArea7.Text = VELTEVIK_varstr1
        TxtNombreArea7.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Picks an area, item and resource for the current budget in one dialog, then fills five boxes
    ''' and looks up three display names.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida1.Click
        Dim myForm As New FormBAreaPartidaRec3
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = wppto
        VELTEVIK_AccionActual = "Seleccionar"
        myForm.ShowDialog()
        TxtCodigoArea1.Text = VELTEVIK_varstr1
        TxtPartida1.Text = VELTEVIK_varstr2
        TxtIdRec1.Text = VELTEVIK_varstr3
        ' The numeric results varnum1 and varnum2 are converted implicitly to text. They stay 0 if
        ' the picker leaves them untouched.
        TxtIdDet1.Text = VELTEVIK_varnum1
        TxtIdAnalisis1.Text = VELTEVIK_varnum2
        ' The name lookups read the boxes just filled, so they must run after the assignments
        ' above. The area and item names are resolved within budget wppto.
        TxtNombreArea1.Text = Nombre_de_Area(wppto, TxtCodigoArea1.Text)
        TxtNombrePartida1.Text = Nombre_de_Partida(wppto, TxtIdDet1.Text)
        TxtNombre1.Text = Nombre_de_Recurso(TxtIdRec1.Text)

    End Sub

    ''' <summary>
    ''' Prints the crew detail report for the work and date range on tab 8, optionally filtered by
    ''' crew.
    ''' </summary>
    Private Sub ButtonImprimir8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir8.Click

        Dim ReportDoc As New ReportDocument
        Dim ViewerForm As New FormInformes
        Dim tbl As Table

        ' Any failure while loading, connecting or showing the report is caught and shown to the
        ' user instead of propagating.
        Try
            ReportDoc.Load(VELTEVIK_RutaInformes & "\InfTratosPersonasDetCuadrilla.rpt")
            ReportDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            '' aqui se rellenan las tablas
            Dim discretCI As New ConnectionInfo
            Dim logonInfo As TableLogOnInfo

            For Each tbl In ReportDoc.Database.Tables
                discretCI.ServerName = VELTEVIK_Conn_ftp
                discretCI.DatabaseName = VELTEVIK_Conn_bdatos
                discretCI.UserID = VELTEVIK_Conn_usuario 'UserID
                discretCI.Password = VELTEVIK_Conn_clave 'Password
                logonInfo = tbl.LogOnInfo
                logonInfo.ConnectionInfo = discretCI
                tbl.ApplyLogOnInfo(logonInfo)
                tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name
            Next tbl

            ReportDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            ReportDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            ReportDoc.SetParameterValue("@Obra", TxtObra8.Text)
            ' The DateTimePicker values are passed with their time portion.
            ReportDoc.SetParameterValue("@Desde", DTPDesde8.Value)
            ReportDoc.SetParameterValue("@Hasta", DTPHasta8.Value)
            ' A non-numeric crew box sends 0. For example, "12" sends "12", while "" or "abc"
            ' sends 0.
            ReportDoc.SetParameterValue("@Cuadrilla", IIf(IsNumeric(TxtCuadrilla8.Text) = True, TxtCuadrilla8.Text, 0))

            ViewerForm.CrystalReportViewer1.ReportSource = ReportDoc
            ViewerForm.ShowDialog()
        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown in the message box.
            MsgBox(ex.ToString)
        End Try
        ' Close and Dispose sit after the Try block, so they run whether or not the report step
        ' failed.
        ReportDoc.Close()
        ReportDoc.Dispose()


    End Sub


End Class
