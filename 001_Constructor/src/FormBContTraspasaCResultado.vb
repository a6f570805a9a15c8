' Searches accounting movement detail lines through the stored procedure
' TORVEREX_contmovtodetalle_buscarCR and lets the user inspect, edit and print them. Buscar sends
' the year and month from the caller, the filter text boxes, the ordering combo and the date
' pickers as parameters, then binds the resulting table to DGVBuscar. Picker dialogs and the edit
' form exchange keys and results only through the shared VELTEVIK_ variables, so each caller sets
' those variables before ShowDialog and reads them right after. KeyBuscar holds the IdMovtoDet of
' the last touched row, and Buscar uses it to scroll back to that row after a reload. Option
' Compare Text makes every string comparison here case-insensitive, including the country checks.
Option Compare Text
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewButtonColumn
Imports System.Windows.Forms.DataGridViewCell

''' <summary>
''' Filter form over movement detail rows, with inline saving of two grid columns and a print
''' action.
''' </summary>
Public Class FormBContTraspasaCResultado
    'idem formulario tipo 01
    'Version Enero 2019
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Account id loaded by Carga_Cuenta or TxtCorrelativo_LostFocus, with 0 meaning no account is
    ''' loaded. ButtonAyudaClasificador hands this value to the classifier picker.
    ''' </summary>
    Public widctacont As Long
    ''' <summary>
    ''' IdMovtoDet of the row to reselect after Buscar. It is a String, so the numeric values
    ''' assigned to it are stored as text.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormBContTraspasaCResultado_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormBContTraspasaCResultado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub
    ''' <summary>
    ''' Copies the caller's action, year and month into the form and sets the label and the ordering
    ''' choices. It then sets the default date range.
    ''' </summary>
    Private Sub FormBContTraspasaCResultado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cursor = Cursors.WaitCursor
        ' The caller must set VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 to the year and cut-off month
        ' before loading this form.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtAno.Text = VELTEVIK_LlaveActual
        TxtMes.Text = VELTEVIK_LlaveActual2

        'sistema Peru
        If VELTEVIK_Pais = "Peru" Then
            ' Only the exact spelling "Peru", in any letter case, takes this branch. The report
            ' selection in ButtonImprimir_Click also accepts "Perú".
            Label4.Text = VELTEVIK_NombreIdPersona + "/" + VELTEVIK_NombreID
        Else
            Label4.Text = VELTEVIK_NombreID
        End If
        widctacont = 0
        ' Assigning 0 stores the string "0", which is not empty. A first Buscar therefore still
        ' runs source.Find for IDmovtodet "0".
        KeyBuscar = 0
        ComboOrden.Items.Clear()
        ComboOrden.Items.Add("Fecha Emision")
        ComboOrden.Items.Add("Nº Documento")
        ComboOrden.Items.Add(VELTEVIK_NombreID + "/Fecha")
        ' Index 2 is the VELTEVIK_NombreID + "/Fecha" item, the default ordering.
        ComboOrden.SelectedIndex = 2
        ' Both literal defaults are converted with the current culture. They are replaced below by
        ' the values from Fechas_Retornar_Desde and Fechas_Retornar_Hasta.
        DTPFechaInicio.Value = "01/01/2000"
        DTPFechaFin.Value = "31/12/" & Year(VELTEVIK_Fecha)
        ' The cursor is restored before the two date helpers run, so any wait in them shows the
        ' normal cursor.
        Cursor = Cursors.Default

        Dim desde As String = Fechas_Retornar_Desde()
        DTPFechaInicio.Text = desde.ToString


        Dim hasta As String = Fechas_Retornar_Hasta()
        DTPFechaFin.Text = hasta.ToString
    End Sub
    ''' <summary>
    ''' Reloads the grid from the current filters and then reselects the KeyBuscar row. The filter
    ''' fields are read at call time, so ButtonAlinea_Click calling this after its dialog uses
    ''' whatever the user left on screen.
    ''' </summary>
    Private Sub Buscar()
        Cursor = Cursors.WaitCursor
        Call Abre_Coneccion(False)

        Dim CadenaSQL As String
        '----------Armado del SQL-------------------------
        CadenaSQL = "exec TORVEREX_contmovtodetalle_buscarCR @Cliente,@Empresa,@Ano"
        CadenaSQL = CadenaSQL & ",@Cuenta"
        CadenaSQL = CadenaSQL & ",@Clasificador"
        CadenaSQL = CadenaSQL & ",@Rut"
        CadenaSQL = CadenaSQL & ",@Mes"
        CadenaSQL = CadenaSQL & ",@Orden"
        CadenaSQL = CadenaSQL & ",@FechaInicio"
        CadenaSQL = CadenaSQL & ",@FechaFin"
        CadenaSQL = CadenaSQL & ",@CResultado"


        Dim dataadapter As New SqlClient.SqlDataAdapter(CadenaSQL, Conn)
        With dataadapter.SelectCommand.Parameters
            .AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            .AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            .AddWithValue("@Ano", Val(TxtAno.Text))
            ' Each IIf yields the trimmed text when it is non-empty and "" otherwise, so empty
            ' filters reach the procedure as empty strings. Mes likewise ends up as Val of the
            ' text, which is 0 for blank input.
            .AddWithValue("@Cuenta", IIf(TxtCuenta.Text.Trim <> "", TxtCuenta.Text.Trim, ""))
            .AddWithValue("@Clasificador", IIf(TxtClasificador.Text.Trim <> "", TxtClasificador.Text.Trim, ""))
            .AddWithValue("@Rut", IIf(TxtRut.Text.Trim <> "", TxtRut.Text.Trim, ""))
            .AddWithValue("@Mes", IIf(Val(TxtMes.Text.Trim) <> 0, Val(TxtMes.Text.Trim), 0))
            .AddWithValue("@Orden", IIf(ComboOrden.Text.Trim <> "", ComboOrden.Text.Trim, ""))
            ' A DateTime's ToString is never empty, so the dates always go as text in the current
            ' culture's format. For example, with a day/month culture, 31/12/2024 00:00:00 is
            ' sent.
            .AddWithValue("@FechaInicio", IIf(DTPFechaInicio.Value.ToString.Trim <> "", DTPFechaInicio.Value.ToString.Trim, ""))
            .AddWithValue("@FechaFin", IIf(DTPFechaFin.Value.ToString.Trim <> "", DTPFechaFin.Value.ToString.Trim, ""))
            .AddWithValue("@CResultado", IIf(TxtCResultado.Text.Trim <> "", TxtCResultado.Text.Trim, ""))
        End With
        Dim source As New BindingSource()
        Dim tabla As New DataTable

        Try
            ' Timeout is in seconds, allowing up to 500 s for large years.
            dataadapter.SelectCommand.CommandTimeout = 500

            dataadapter.Fill(tabla)
            ' On a failed Fill this line is skipped, so source.DataSource stays Nothing and the
            ' grid below is cleared.
            source.DataSource = tabla
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call Cierra_Coneccion()
        Cursor = Cursors.Default
        DGVBuscar.DataSource = source.DataSource
        DGVBuscar.Refresh()
        ' If IdMovtoDet is found, the grid is rebound to the BindingSource so its current row
        ' follows source.Position. Find returns -1 when the key is absent, and the scroll is then
        ' skipped.
        If KeyBuscar <> "" Then
            'buscar registro
            Dim Index As Integer = source.Find("IDmovtodet", KeyBuscar)
            source.Position = Index
            DGVBuscar.DataSource = source

            If Not Index < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Index
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads a country-specific Crystal report, points every table at the configured server and
    ''' database, and shows it modally. Only Cliente, Empresa, Ano, the two dates and Cuenta are
    ''' passed, so the report ignores the Clasificador, Rut, Mes, Orden and CResultado filters used
    ''' in the grid.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        'INFORMES
        Dim miinforme As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Rform As New FormInformes

        'Definicion del informe
        Dim nombreInforme As String
        Select Case VELTEVIK_Pais
            Case "Peru", "Perú"
                ' Each report name begins with a backslash because it is appended directly to
                ' VELTEVIK_RutaInformes.
                nombreInforme = "\Inf_ContCresultado_PE.rpt"
            Case "Mexico"
                nombreInforme = "\Inf_ContCresultado_MX.rpt"
            Case Else
                nombreInforme = "\Inf_ContCresultado.rpt"
        End Select
        miinforme.Load(VELTEVIK_RutaInformes & nombreInforme)

        miinforme.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim myConnectionInfo As New ConnectionInfo()
        '*************** LOGEOS
        Dim micrt As CrystalDecisions.CrystalReports.Engine.Table
        ' Logon data is applied table by table, because SetDatabaseLogon alone does not change the
        ' connection stored in each table of the report.
        For Each micrt In miinforme.Database.Tables
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave
            Dim myTableLogonInfo As TableLogOnInfo = micrt.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            micrt.ApplyLogOnInfo(myTableLogonInfo)
            micrt.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' The table location is qualified with VELTEVIK_Conn_bdatos, so every table is read from
            ' the configured database.
            micrt.Location = VELTEVIK_Conn_bdatos & ".dbo." & micrt.Name
        Next

        'Harcodeos
        miinforme.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        miinforme.SetParameterValue("@Empresa", VELTEVIK_Empresa)

        ' Ano is passed as the raw text, not as Val of it as in Buscar.
        miinforme.SetParameterValue("@Ano", TxtAno.Text)
        miinforme.SetParameterValue("@FechaInicio", DTPFechaInicio.Value)
        miinforme.SetParameterValue("@FechaFin", DTPFechaFin.Value)
        miinforme.SetParameterValue("@Cuenta", TxtCuenta.Text)

        'Carga de informe
        Rform.CrystalReportViewer1.ReportSource = miinforme
        ' The viewer is modal, so the report stays loaded until it closes and is disposed only
        ' afterwards.
        Rform.ShowDialog()
        Rform.Dispose()
        miinforme.Close()
        miinforme.Dispose()

    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        'Tipo 5
        Dim myform As New FormEPlanCuenta
        ' Dialogs return their choice through the shared VELTEVIK_ variables. Clearing them first means
        ' a cancelled dialog leaves the fields empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myform.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        Call Carga_Cuenta()
    End Sub
    ''' <summary>
    ''' Fills TxtNombreCuenta and widctacont for the code in TxtCuenta. If no row is found, both are
    ''' reset to "" and 0. The Finally block closes the reader and the connection even after an
    ''' error.
    ''' </summary>
    Private Sub Carga_Cuenta()
        If TxtCuenta.Text <> "" Then
            Call Abre_Coneccion(False)
            Dim ElReader As SqlClient.SqlDataReader = Nothing
            Try
            Dim micmd As New SqlClient.SqlCommand
            ' The parameter names are positional, in the order Cliente, Empresa, Ano, Cuenta.
            micmd.CommandText = String.Format("exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta")
            micmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            micmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' The account is looked up in the year of VELTEVIK_Fecha, not the year shown in TxtAno.
            micmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            micmd.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            micmd.Connection = Conn
            ElReader = micmd.ExecuteReader()
            If ElReader.Read = True Then
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(ElReader("Nombre")), "", ElReader("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(ElReader("idctacont")), "", ElReader("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0
            End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                If ElReader IsNot Nothing Then ElReader.Close()
                Call Cierra_Coneccion()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Passes the current TxtRut to the person picker in VELTEVIK_LlaveActual3. Because
    ''' VELTEVIK_varstr1 and varstr2 are cleared first, closing the picker without a choice empties
    ''' both the RUT and the name.
    ''' </summary>
    Private Sub ButtonAyudaRut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRut.Click
        Dim myform As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual3 = TxtRut.Text
        myform.ShowDialog()
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
    End Sub
    ''' <summary>
    ''' Normalises the typed RUT through ChequeaRut before looking it up, so the lookup and the
    ''' later search use the normalised form. An unknown RUT keeps its text but clears the name.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text <> "" Then
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Call Abre_Coneccion(False)
            Dim micmd As New SqlClient.SqlCommand
            ' The third argument is fixed to an empty string literal, so the lookup is done by RUT
            ' alone.
            micmd.CommandText = String.Format("exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut")
            micmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            micmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            micmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
            micmd.Connection = Conn
            Dim ElReader As SqlClient.SqlDataReader = micmd.ExecuteReader()
            If ElReader.Read = True Then
                TxtNombre.Text = IIf(DBNull.Value.Equals(ElReader("Nombre")), "", ElReader("Nombre"))
            Else
                TxtNombre.Text = ""
            End If
            ElReader.Close()
            Call Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Looks up an account by its sequence number and fills the account code, name and widctacont.
    ''' Input that Val reads as 0, such as blank or non-numeric text, skips the lookup and leaves
    ''' the fields unchanged.
    ''' </summary>
    Private Sub TxtCorrelativo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        If Val(TxtCorrelativo.Text) <> 0 Then
            Call Abre_Coneccion(False)
            Dim micmd As New SqlClient.SqlCommand
            micmd.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Ano,@Correlativo")
            micmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            micmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            micmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            micmd.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)
            micmd.Connection = Conn
            Dim ElReader As SqlClient.SqlDataReader = micmd.ExecuteReader()
            If ElReader.Read = True Then
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(ElReader("Nombre")), "", ElReader("Nombre"))
                TxtCuenta.Text = IIf(DBNull.Value.Equals(ElReader("Cuenta")), "", ElReader("Cuenta"))
                widctacont = IIf(DBNull.Value.Equals(ElReader("idctacont")), "", ElReader("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
            End If
            ElReader.Close()
            Call Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other pickers, this one does not clear VELTEVIK_varstr1 and varstr2 first. The
    ''' two fields therefore take whatever those variables hold when the dialog closes.
    ''' </summary>
    Private Sub ButtonAyudaClasificador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificador.Click
        'Tipo 5
        Dim myform As New FormEPlanCtaClasif
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = widctacont
        myform.ShowDialog()
        TxtClasificador.Text = VELTEVIK_varstr1
        TxtNombreClasificador.Text = VELTEVIK_varstr2
    End Sub
    ''' <summary>
    ''' Runs every time focus leaves the field, even if the code is unchanged. An empty code skips
    ''' the lookup and keeps the previous name and widctacont.
    ''' </summary>
    Private Sub TxtCuenta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta.LostFocus
        Call Carga_Cuenta()
    End Sub
    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim myform As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myform.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        Call Carga_Cuenta()
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub
    ''' <summary>
    ''' Writes TipoDoc and NroDoc of the current grid row back for its IdMovtoDet, then closes the
    ''' form. Only one cell change is saved per opening of this form.
    ''' </summary>
    Private Sub GrabarCelda()
        Try
            'se debe evaluar si es consulta o transaccion
            Call Abre_Coneccion(False)
            Dim micmd As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_GrabarTipoDo", Conn)
            micmd.CommandType = CommandType.StoredProcedure
            Dim p1 As New SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
            ' IdMovtoDet and NroDoc are sent as BigInt and TipoDoc as VarChar(20), so grid values
            ' that do not convert to these types raise the error shown in the Catch.
            p1.Value = DGVBuscar.Item("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
            micmd.Parameters.Add(p1)
            Dim p2 As New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            p2.Value = DGVBuscar.Item("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
            micmd.Parameters.Add(p2)
            Dim p3 As New SqlClient.SqlParameter("@nrodoc", SqlDbType.BigInt)
            p3.Value = DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value
            micmd.Parameters.Add(p3)
            micmd.ExecuteReader()
            Call Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Only a change in a selected current cell counts. A change at column index 13 or 14 is saved
    ''' through GrabarCelda, and any other change only records KeyBuscar.
    ''' </summary>
    Private Sub DGVBuscar_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If (DGVBuscar.CurrentCell.Selected) Then
                'determinación del registro activo

                KeyBuscar = DGVBuscar.Item("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
                Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
                Dim Columna As Integer = DGVBuscar.CurrentCell.ColumnIndex
                If e.ColumnIndex = 13 Then
                    GrabarCelda()
                ElseIf e.ColumnIndex = 14 Then
                    GrabarCelda()
                End If
                ' Puts the focus back on the cell that was edited. The saved column and row are
                ' taken before GrabarCelda runs.
                DGVBuscar.CurrentCell = DGVBuscar(Columna, Fila)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the edit form for the selected row. IdMovtoDet goes in LlaveActual, IdMovto in
    ''' LlaveActual2 and Movto in LlaveActual3, with action "Editar". Afterwards it reloads the
    ''' grid, and KeyBuscar brings the same row back into view.
    ''' </summary>
    Private Sub ButtonAlinea_Click(sender As Object, e As EventArgs) Handles ButtonAlinea.Click
        Dim myform As New FormEContTraspasaCResultado
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If (DGVBuscar.CurrentCell.Selected) Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar.Item("IdMovtoDet", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdMovto", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVBuscar.Item("Movto", DGVBuscar.CurrentCell.RowIndex).Value
                myform.ShowDialog()
                Call Buscar()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
    ''' <summary>
    ''' Picks a text for the TxtCResultado filter. Cancelling leaves the field empty because
    ''' VELTEVIK_varstr1 is cleared first.
    ''' </summary>
    Private Sub ButtonAyudaCResultado_Click(sender As Object, e As EventArgs) Handles ButtonAyudaCResultado.Click
        Dim myform As New FormBGlosas2
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myform.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1

    End Sub
    ''' <summary>
    ''' Passes this form's name as the key for the help form. The help form opens modeless, so this
    ''' form stays usable.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim myform As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBContTraspasaCResultado"
        myform.Show()
    End Sub

End Class
