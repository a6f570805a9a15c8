' Lets the user filter purchase document headers, mark them with a dispatch number and a document
' location, and list or export the filtered set. Agrega_Parametros_Filtro turns the filter
' controls into the thirteen SQL parameters that Buscar, the mark-all action and the Excel export
' send, and the two Crystal reports get the same values. Marking runs a stored procedure on the
' selected grid row or on the whole filter. It then calls Buscar, which reloads the grid and, when
' KeyBuscar is set, scrolls back to that row. The database steps open the shared Conn with
' Abre_Coneccion and close it with Cierra_Coneccion before the next step opens it again. Option
' Compare Text makes the string = and <> tests in this file case-insensitive, including the
' document-type and TipoTotal tests in the export.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Public Class FormECompraDocDespacho
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the IdCabeza of the last row marked through Selec_Registro. When it is nonzero, Buscar
    ''' uses it to bring that row back into view after reloading. Load sets it to 0, so the first
    ''' search does no repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    Dim objTipoDoc As New TipoDoc
    Private Sub FormECompraDocDespacho_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormECompraDocDespacho_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ClearMemory()

    End Sub

    Private Sub FormECompraDocDespacho_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout

    End Sub

    Private Sub FormECompraDocDespacho_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global is copied at load, so later changes to VELTEVIK_AccionActual, such as the one in
        ' ButtonAyudaUbic_Click, do not affect this form.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
        Dim pFecha As String
        '
        pFecha = Fechas_Retornar_Desde()
        DTPDesde.Text = pFecha.ToString()
        DTPDesdeV.Text = pFecha.ToString()

        pFecha = Fechas_Retornar_Hasta()
        DTPHasta.Text = pFecha.ToString()
        DTPHastaV.Text = pFecha.ToString()
        ' ComboDespacho starts on its third entry, so this first search already sends
        ' "S/Despachar" as @Despacho.
        Buscar()

        lblRut.Text = VELTEVIK_NombreID & " Prov."
        DGVBuscar.Columns("RazonSocial").HeaderText = VELTEVIK_NombreLegal
        DGVBuscar.Columns("Rut").HeaderText = VELTEVIK_NombreID
        DGVBuscar.Columns("Comuna").HeaderText = VELTEVIK_NombreNivel3
        DGVBuscar.Columns("Provincia").HeaderText = VELTEVIK_NombreNivel2

    End Sub

    Private Sub ButtonSelecReg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelecReg.Click
        Selec_Registro()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    ''' <summary>
    ''' Marks at once the documents the current filter fields describe. The stored procedure gets
    ''' the same thirteen filter parameters Buscar sends, plus the dispatch number and location from
    ''' the new-dispatch panel, and the grid is then reloaded. A failure is only shown in a message
    ''' box; Finally still closes the connection and the reload still runs.
    ''' </summary>
    Private Sub ButtonSelecTodos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelecTodos.Click
        Dim cmd As SqlCommand
        Dim cSQLString As String
        '
        cSQLString = "exec TORVEREX_CompDocCabeza_marcarDespacho @Cliente,@Empresa,@Obra,@Desde,@Hasta,@DesdeV,@HastaV,@Nombre,@Rut,@TipoDoc,@NroDoc,@Despacho,@NroDespacho,@NroDespachoA,@UbicDocto"

        '
        ' Abre conecció SQLServer.
        '
        Abre_Coneccion(False)
        Try
            ' Construye objeto Sql
            cmd = New SqlCommand()
            cmd.CommandText = String.Format(cSQLString)
            cmd.Connection = Conn
            Agrega_Parametros_Filtro(cmd)
            cmd.Parameters.AddWithValue("@NroDespachoA", Val(TxtNroDespachoA.Text))
            cmd.Parameters.AddWithValue("@UbicDocto", TxtUbicDoctoA.Text)
            cmd.ExecuteNonQuery()                           ' Ejecuta Transaccion
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
        '
        Buscar()
    End Sub

    ''' <summary>
    ''' Adds the thirteen filter parameters shared by Buscar, the mark-all action and the Excel
    ''' export. Their names must match the placeholders in each exec string. Prefixing the globals
    ''' with "" turns a Nothing value into an empty string.
    ''' </summary>
    Private Sub Agrega_Parametros_Filtro(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Obra", ComboObra.Text)
        ' Dates go as the text CStr gives for the picker value, in the current culture's format,
        ' not as DateTime values. The reports, by contrast, receive DateTime values.
        cmd.Parameters.AddWithValue("@Desde", CStr(DTPDesde.Value))
        cmd.Parameters.AddWithValue("@Hasta", CStr(DTPHasta.Value))
        cmd.Parameters.AddWithValue("@DesdeV", CStr(DTPDesdeV.Value))
        cmd.Parameters.AddWithValue("@HastaV", CStr(DTPHastaV.Value))
        cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
        cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
        cmd.Parameters.AddWithValue("@TipoDoc", ComboTipoDoc.Text)
        ' Val reads the leading number of the text, so an empty box sends 0 and "12abc" sends 12.
        cmd.Parameters.AddWithValue("@NroDoc", Val(TxtNroDoc.Text))
        cmd.Parameters.AddWithValue("@Despacho", ComboDespacho.Text)
        cmd.Parameters.AddWithValue("@NroDespacho", Val(TxtNroDespacho.Text))
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

    End Sub

    ''' <summary>
    ''' Marks only the row holding the current cell, and only while that cell is selected.
    ''' Inicia_campos turns on full-row selection and turns off multi-select, so this is the one
    ''' highlighted row. Its IdCabeza is stored in KeyBuscar before the call, so the reload
    ''' afterwards brings the same row back into view.
    ''' </summary>
    Private Sub Selec_Registro()

        If IsNothing(DGVBuscar.CurrentCell) Then

        Else
            If DGVBuscar.CurrentCell.Selected Then
                KeyBuscar = DGVBuscar.Item("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                Try
                    Abre_Coneccion(False)
                    Dim cmd = New SqlCommand("TORVEREX_CompDocCabeza_marcarRegDespacho", Conn)
                    cmd.CommandType = CommandType.StoredProcedure

                    Dim prmIdDoc = New SqlParameter("@IdCabeza", SqlDbType.BigInt)
                    prmIdDoc.Value = DGVBuscar.Item("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    cmd.Parameters.Add(prmIdDoc)

                    Dim prmNroDespacho = New SqlParameter("@NroDespacho", SqlDbType.BigInt)
                    ' An empty dispatch number gives 0 through Val. That is what is sent after
                    ' ButtonEscapar resets the panel.
                    prmNroDespacho.Value = Val(TxtNroDespachoA.Text)
                    cmd.Parameters.Add(prmNroDespacho)

                    ' The parameter is declared with size 20, so SqlClient sends at most 20
                    ' characters of a longer location text.
                    Dim prmUbicDocto = New SqlParameter("@UbicDocto", SqlDbType.VarChar, 20)
                    prmUbicDocto.Value = TxtUbicDoctoA.Text
                    cmd.Parameters.Add(prmUbicDocto)

                    cmd.ExecuteNonQuery()
                    ' The connection is closed before Buscar because Buscar opens it again itself.
                    ' On failure the Catch closes it instead, and the grid is not reloaded.
                    Cierra_Coneccion()
                    Buscar()


                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()

                End Try

            End If
        End If

    End Sub


    ''' <summary>
    ''' Starts a new dispatch. It needs an obra in the global VELTEVIK_Obra, not in the combo. It
    ''' then unlocks the entry panel and both marking buttons, and fills TxtNroDespachoA with the
    ''' NroDespacho the stored procedure returns for the client, company and obra.
    ''' </summary>
    Private Sub Nuevo()

        ' A Nothing string also equals "" in VB, so an unset global stops here too.
        If VELTEVIK_Obra = "" Then MsgBox("Debe seleccionar Obra.") : Exit Sub

        PanelNuevo.Enabled = True
        ButtonSelecReg.Enabled = True
        ButtonSelecTodos.Enabled = True


        Abre_Coneccion(False)
        ' There is no Catch here. A database error still closes the connection in Finally, then
        ' propagates out of the click handler.
        Try
            Dim Cmd = New SqlCommand()
            Cmd.CommandText = "exec TORVEREX_CompDocCabeza_BuscarUltDespacho @Cliente,@Empresa,@Obra"
            Cmd.Connection = Conn
            Cmd.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
            Using objReader As SqlDataReader = Cmd.ExecuteReader
                If objReader.Read Then
                    ' A DBNull number shows as 0. If the reader returns no row, the box keeps its
                    ' previous text.
                    TxtNroDespachoA.Text = IIf(DBNull.Value.Equals(objReader("NroDespacho")), 0, objReader("NroDespacho"))
                End If
                objReader.Close()
            End Using
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the grid from the search stored procedure using the current filter. When KeyBuscar
    ''' is nonzero, it then rebinds the grid through a BindingSource so the row with that IdCabeza
    ''' becomes current and scrolls to the top.
    ''' </summary>
    Private Sub Buscar()
        Dim cSQLString As String

        '
        '
        ' Abre conecció SQLServer.
        '
        Abre_Coneccion(False)
        cSQLString = "exec TORVEREX_CompDocCabeza_buscarDespacho @Cliente,@Empresa,@Obra,@Desde,@Hasta,@DesdeV,@HastaV,@Nombre,@Rut,@TipoDoc,@NroDoc,@Despacho,@NroDespacho"

        Dim sqlDat As New SqlDataAdapter(cSQLString, Conn)
        Agrega_Parametros_Filtro(sqlDat.SelectCommand)
        Dim bs = New BindingSource
        Dim ds As New DataTable
        Try
            ' If Fill fails, the message box shows the error and bs gets no data source, so the
            ' grid is bound to Nothing and shows no rows.
            sqlDat.Fill(ds)
            bs.DataSource = ds
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
        Cierra_Coneccion()
        '
        ' Asigna Origen de la Grilla
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            Dim i As Integer
            ' Find returns -1 when the key is no longer in the result, for instance when the
            ' filter now hides the marked row, and then no scrolling is done. If IdCabeza 57 sits
            ' at index 3, Position becomes 3 and row 3 becomes the first displayed row.
            i = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = i
            ' The grid is bound to the BindingSource itself here, not to its table, so the
            ' Position set above decides the current row.
            DGVBuscar.DataSource = bs
            If i >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = i
        End If
        ButtonSelecReg.Enabled = True


        '
    End Sub

    ''' <summary>
    ''' Shows the dispatch listing report for the current filter in a modal FormInformes. Once the
    ''' dialog returns, it closes and disposes both the report and the viewer form.
    ''' </summary>
    Private Sub Imprimir()

        Dim reporte As ReportDocument = New ReportDocument()
        Dim fmrInfo As FormInformes = New FormInformes()

        reporte.Load(VELTEVIK_RutaInformes & "\Lis_DocCompraDespacho.rpt")
        reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        '
        ' *** Control de Acceso directo a la Tabla de la Base de Datos ***
        '
        ' SIEMPRE he de sapar el nombre de la tabla que utiliza el Informe
        ' ya que debemos asignar la TableLocation correcta, de manera que 
        ' utilice la BB.DD. que nosotros deseemos.
        Dim crConnectionInfo = New ConnectionInfo
        Dim crTableLogoninfo As TableLogOnInfo
        ' One ConnectionInfo object is filled with the global server, database and login, then
        ' applied to every table of the report. Each Location is rewritten to database.dbo.table,
        ' so database "DB1" and table "T1" give "DB1.dbo.T1".
        For Each tbl As CrystalDecisions.CrystalReports.Engine.Table In reporte.Database.Tables
            'Asigna coneccion a Tablas
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave

            crTableLogoninfo = tbl.LogOnInfo
            crTableLogoninfo.ConnectionInfo = crConnectionInfo
            tbl.ApplyLogOnInfo(crTableLogoninfo)
            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name

        Next

        ' These names must match the report's own parameters. Unlike the SQL filter, dates go as
        ' DateTime values here, and the numbers pass through Val.
        reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        reporte.SetParameterValue("@Obra", ComboObra.Text)
        reporte.SetParameterValue("@Desde", DTPDesde.Value)
        reporte.SetParameterValue("@Hasta", DTPHasta.Value)
        reporte.SetParameterValue("@DesdeV", DTPDesdeV.Value)
        reporte.SetParameterValue("@HastaV", DTPHastaV.Value)
        reporte.SetParameterValue("@Nombre", TxtNombre.Text)
        reporte.SetParameterValue("@Rut", TxtRut.Text)
        reporte.SetParameterValue("@TipoDoc", ComboTipoDoc.Text)
        reporte.SetParameterValue("@NroDoc", Val(TxtNroDoc.Text))
        reporte.SetParameterValue("@Despacho", ComboDespacho.Text)
        reporte.SetParameterValue("@NroDespacho", Val(TxtNroDespacho.Text))

        fmrInfo.CrystalReportViewer1.ReportSource = reporte
        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after it has left the screen.
        fmrInfo.ShowDialog()
        reporte.Close()
        reporte.Dispose()
        fmrInfo.Dispose()


    End Sub

    ''' <summary>
    ''' Resets each filter control to its starting value and fills the type, dispatch-state and obra
    ''' combos. Load calls it before the first Buscar.
    ''' </summary>
    Private Sub Inicia_campos()
        Dim dt As New DataTable

        TxtNombre.Text = ""
        TxtRut.Text = ""
        ComboObra.Text = ""
        ComboTipoDoc.Text = ""
        TxtNroDoc.Text = 0
        ComboDespacho.Text = ""
        TxtNroDespacho.Text = 0
        ' The string is turned into a date by VB's culture-aware conversion. 01/01/2000 reads the
        ' same whether the day or the month comes first.
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha
        DTPDesdeV.Value = "01/01/2000"
        DTPHastaV.Value = VELTEVIK_Fecha
        ' Valor del Combo TipoDoc
        ComboTipoDoc.Items.Clear()
        ' The empty first entry is the one selected below, so the TipoDoc filter starts as an
        ' empty string. The list takes entries 0 to 17 and 39 to 41 of aTipoDoc, the same array
        ' the export compares document types against.
        ComboTipoDoc.Items.Add("")
        ComboTipoDoc.Items.Add(aTipoDoc(0))
        ComboTipoDoc.Items.Add(aTipoDoc(1))
        ComboTipoDoc.Items.Add(aTipoDoc(2))
        ComboTipoDoc.Items.Add(aTipoDoc(3))
        ComboTipoDoc.Items.Add(aTipoDoc(4))
        ComboTipoDoc.Items.Add(aTipoDoc(5))
        ComboTipoDoc.Items.Add(aTipoDoc(6))
        ComboTipoDoc.Items.Add(aTipoDoc(7))
        ComboTipoDoc.Items.Add(aTipoDoc(8))
        ComboTipoDoc.Items.Add(aTipoDoc(9))
        ComboTipoDoc.Items.Add(aTipoDoc(10))
        ComboTipoDoc.Items.Add(aTipoDoc(11))
        ComboTipoDoc.Items.Add(aTipoDoc(12))
        ComboTipoDoc.Items.Add(aTipoDoc(13))
        ComboTipoDoc.Items.Add(aTipoDoc(14))
        ComboTipoDoc.Items.Add(aTipoDoc(15))
        ComboTipoDoc.Items.Add(aTipoDoc(16))
        ComboTipoDoc.Items.Add(aTipoDoc(17))
        ComboTipoDoc.Items.Add(aTipoDoc(39))
        ComboTipoDoc.Items.Add(aTipoDoc(40))
        ComboTipoDoc.Items.Add(aTipoDoc(41))
        ComboTipoDoc.SelectedIndex = 0

        ComboDespacho.Items.Clear()
        ComboDespacho.Items.Add("")
        ComboDespacho.Items.Add("Despachado")
        ComboDespacho.Items.Add("S/Despachar")
        ' Index 2 is "S/Despachar", so the form opens filtered on that dispatch state. Index 0
        ' would send an empty string.
        ComboDespacho.SelectedIndex = 2

        ' Combo Obras
        Llena_Obras()
        ' This is set after Llena_Obras binds the combo, so it selects the matching obra in the
        ' newly bound list when one exists. The earlier blank assignment only cleared the text
        ' before binding.
        ComboObra.Text = VELTEVIK_Obra
        '
        ' Seleccion en Grilla completa
        '
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        LabelObra.Text = VELTEVIK_NombreCR.Trim()

        Dim column As DataGridViewColumn

        ' The Obra column header is given the same label as LabelObra.
        For Each column In DGVBuscar.Columns
            If column.Name = "Obra" Then
                column.HeaderText = VELTEVIK_NombreCR.Trim()
            End If
        Next

    End Sub

    Private Sub Inicia_Usuario()
    End Sub

    ''' <summary>
    ''' Loads the obras for the current client and company into ComboObra, which both shows and
    ''' returns the Obra column. The globals are placed inside quotes in the command text: client
    ''' "C1" and company "E1" give exec TORVEREX_mobras_buscar 'C1','E1','','','Si'. There is no
    ''' Try, so an error goes to the caller.
    ''' </summary>
    Private Sub Llena_Obras()
        Dim cSQLString As String
        Dim ds As DataSet = New DataSet()

        cSQLString = "exec TORVEREX_mobras_buscar '" & VELTEVIK_Cliente & "','" & VELTEVIK_Empresa & "','','','Si'"
        '
        ' ABRE coneccion SQLServer
        Abre_Coneccion(False)

        Dim adapter = New SqlDataAdapter(cSQLString, Conn)

        ' Llena DataSet con datos de la tabla "obras"
        adapter.Fill(ds, "obras")

        ' Combo cargado desde tabla "obras" campo 1
        ComboObra.DataSource = ds.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()


    End Sub

    Private Sub ButtonAyudaUbic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUbic.Click
        Dim f As New FormBGlosas
        ' FormBGlosas returns its choice through VELTEVIK_varstr1. Clearing it first means a dialog
        ' closed without a choice leaves the location empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 16
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks, so the next line reads VELTEVIK_varstr1 only after the dialog has
        ' closed.
        f.ShowDialog()
        TxtUbicDoctoA.Text = VELTEVIK_varstr1
        '
    End Sub

    ''' <summary>
    ''' Writes nothing to the database. It only locks the panel and leaves both marking buttons on,
    ''' so the number and location in the panel remain the values that Selec_Registro and the
    ''' mark-all action send.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        PanelNuevo.Enabled = False
        ButtonSelecReg.Enabled = True
        ButtonSelecTodos.Enabled = True
    End Sub

    ''' <summary>
    ''' Cancels the new dispatch: locks the panel, turns off mark-all, and resets the number to 0
    ''' and the location to empty. ButtonSelecReg stays enabled, so a later row mark sends 0 and an
    ''' empty location.
    ''' </summary>
    Private Sub ButtonEscapar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEscapar.Click
        PanelNuevo.Enabled = False
        ButtonSelecTodos.Enabled = False
        TxtNroDespachoA.Text = 0
        TxtUbicDoctoA.Text = ""
    End Sub

    ''' <summary>
    ''' Follows the same steps as Imprimir, with the same table remapping and parameters, but loads
    ''' Lis_DocCompraDespNominaPago.rpt.
    ''' </summary>
    Private Sub ButtonImpNomina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImpNomina.Click
        Dim reporte As ReportDocument = New ReportDocument()
        Dim fmrInfo As FormInformes = New FormInformes()

        reporte.Load(VELTEVIK_RutaInformes & "\Lis_DocCompraDespNominaPago.rpt")
        reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        '
        ' *** Control de Acceso directo a la Tabla de la Base de Datos ***
        '
        ' SIEMPRE he de sapar el nombre de la tabla que utiliza el Informe
        ' ya que debemos asignar la TableLocation correcta, de manera que 
        ' utilice la BB.DD. que nosotros deseemos.
        Dim crConnectionInfo = New ConnectionInfo
        Dim crTableLogoninfo As TableLogOnInfo
        For Each tbl As CrystalDecisions.CrystalReports.Engine.Table In reporte.Database.Tables
            'Asigna coneccion a Tablas
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave

            crTableLogoninfo = tbl.LogOnInfo
            crTableLogoninfo.ConnectionInfo = crConnectionInfo
            tbl.ApplyLogOnInfo(crTableLogoninfo)
            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name

        Next

        reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        reporte.SetParameterValue("@Obra", ComboObra.Text)
        reporte.SetParameterValue("@Desde", DTPDesde.Value)
        reporte.SetParameterValue("@Hasta", DTPHasta.Value)
        reporte.SetParameterValue("@DesdeV", DTPDesdeV.Value)
        reporte.SetParameterValue("@HastaV", DTPHastaV.Value)
        reporte.SetParameterValue("@Nombre", TxtNombre.Text)
        reporte.SetParameterValue("@Rut", TxtRut.Text)
        reporte.SetParameterValue("@TipoDoc", ComboTipoDoc.Text)
        reporte.SetParameterValue("@NroDoc", Val(TxtNroDoc.Text))
        reporte.SetParameterValue("@Despacho", ComboDespacho.Text)
        reporte.SetParameterValue("@NroDespacho", Val(TxtNroDespacho.Text))

        fmrInfo.CrystalReportViewer1.ReportSource = reporte
        fmrInfo.ShowDialog()
        reporte.Close()
        reporte.Dispose()
        fmrInfo.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the accounting detail lines of the filtered documents into the first sheet of an
    ''' existing workbook the user picks, then saves that same file. Each result row becomes one
    ''' sheet row, starting at row 5. Column AM numbers the documents and goes up by one whenever
    ''' IdCabeza differs from the previous row, so IdCabeza values 10, 10, 11, 10 give 1, 1, 2, 3.
    ''' </summary>
    Private Sub ButtonExportarExcel_Click(sender As Object, e As EventArgs) Handles ButtonExportarExcel.Click
        Dim cSQLString As String

        Dim objXLApp, objXLWb As Object
        Dim objXLWs As Excel.Worksheet
        Dim pIni, filaEscritura As Long
        Dim Nomarchivo As String = ""

        If (ofdArchivo.ShowDialog() = DialogResult.OK) Then
            Nomarchivo = ofdArchivo.FileName
        End If

        ' Cancelling the file dialog leaves the name empty, and nothing is opened.
        If Nomarchivo = "" Then Exit Sub

        Try
            ' Excel is started through late binding with CreateObject, so the calls on objXLApp
            ' and objXLWb are resolved at run time.
            objXLApp = CreateObject("Excel.Application")

            objXLWb = objXLApp.workbooks.Open(Nomarchivo)
            objXLWs = objXLWb.Worksheets(1)
            '
            ' Query de datos a excel
            '

            cSQLString = "exec TORVEREX_compdocdetallecta_buscar @Cliente,@Empresa,@Obra,@Desde,@Hasta,@DesdeV,@HastaV,@Nombre,@Rut,@TipoDoc,@NroDoc,@Despacho,@NroDespacho"
            ' 
            Dim adapter = New SqlDataAdapter(cSQLString, Conn)
            Agrega_Parametros_Filtro(adapter.SelectCommand)
            '
            Dim dt As DataTable = New DataTable()

            Abre_Coneccion(False)
            adapter.Fill(dt)

            Dim rutOrg As Long
            Dim CorreFinal As Long
            Dim i As Long
            Dim tipoDocumento As String

            ' An empty result makes Rows(0) throw. The Catch reports it, and Finally closes the
            ' workbook unsaved and quits Excel. The IdCabeza text is converted implicitly to Long
            ' for the comparisons below.
            rutOrg = dt.Rows(0)("IdCabeza").ToString
            i = 1

            CorreFinal = dt.Rows.Count - 1

            For pIni = 0 To CorreFinal
                If rutOrg = dt.Rows(pIni)("IdCabeza").ToString Then

                Else
                    i = i + 1
                    rutOrg = dt.Rows(pIni)("IdCabeza").ToString
                End If
                ' pIni 0 goes to sheet row 5, pIni 1 to row 6, and so on; rows above 5 are not
                ' written.
                filaEscritura = pIni + 5
                objXLApp.Sheets(1).Range("A" + CStr(filaEscritura)).Value = dt.Rows(pIni)("CuentaContable").ToString
                ' CInt needs numeric text. An empty or DBNull Debe or Haber, whose ToString is
                ' empty, raises an exception that ends the export. Halves round to the nearest
                ' even integer, so "2.5" gives 2.
                objXLApp.Sheets(1).Range("B" + CStr(filaEscritura)).Value = CInt(dt.Rows(pIni)("Debe").ToString)
                objXLApp.Sheets(1).Range("C" + CStr(filaEscritura)).Value = CInt(dt.Rows(pIni)("Haber").ToString)
                objXLApp.Sheets(1).Range("D" + CStr(filaEscritura)).Value = dt.Rows(pIni)("Descripcion").ToString
                ' Columns F to R are blanked on each written row, so nothing from the template or
                ' an earlier run stays there.
                objXLApp.Sheets(1).Range("F" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("G" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("H" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("I" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("J" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("K" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("L" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("M" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("N" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("O" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("P" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("Q" + CStr(filaEscritura)).Value = ""
                objXLApp.Sheets(1).Range("R" + CStr(filaEscritura)).Value = ""
                tipoDocumento = dt.Rows(pIni)("TipoDoc").ToString
                LlenaVariables_TipoDoc(tipoDocumento)
                ' Only rows whose TipoTotal is "Total" get the Rut prefix in S and a type code in
                ' T. "Iva" and "Iva Retencion" rows get S to U blank, and other rows get their
                ' Clasificador in S and "OE" in T.
                If dt.Rows(pIni)("TipoTotal").ToString = "Total" Then
                    ' S takes the Rut text before its first hyphen, so "123-4" gives "123". A Rut
                    ' without a hyphen asks Mid for length -1, which throws.
                    objXLApp.Sheets(1).Range("S" + CStr(filaEscritura)).Value = Mid(dt.Rows(pIni)("Rut").ToString, 1, InStr(dt.Rows(pIni)("Rut").ToString, "-") - 1)
                    ' The ElseIf chain stops at the first match, so order matters. An aTipoDoc(0)
                    ' document with nonzero Neto gets "1"; it reaches "18" only when Neto is 0 and
                    ' Exento is nonzero. An unlisted type leaves T unset. Amount texts are
                    ' converted to numbers for the tests, and And evaluates every operand of each
                    ' branch the chain reaches.
                    If tipoDocumento = aTipoDoc(0) And dt.Rows(pIni)("Neto").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "1"
                    ElseIf tipoDocumento = aTipoDoc(15) And dt.Rows(pIni)("Iva").ToString = 0 Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "14"
                    ElseIf tipoDocumento = aTipoDoc(16) And dt.Rows(pIni)("Iva").ToString = 0 Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "15"
                    ElseIf tipoDocumento = aTipoDoc(0) And dt.Rows(pIni)("Neto").ToString = 0 And dt.Rows(pIni)("Exento").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "18"
                    ElseIf tipoDocumento = aTipoDoc(1) Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "2"
                    ElseIf tipoDocumento = aTipoDoc(3) Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "23"
                    ElseIf tipoDocumento = aTipoDoc(9) And dt.Rows(pIni)("Neto").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "26"
                    ElseIf tipoDocumento = aTipoDoc(16) And dt.Rows(pIni)("Iva").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "27"
                    ElseIf tipoDocumento = aTipoDoc(10) Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "28"
                    ElseIf tipoDocumento = aTipoDoc(11) Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "29"
                    ElseIf tipoDocumento = aTipoDoc(2) Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "3"
                    ElseIf tipoDocumento = aTipoDoc(9) And dt.Rows(pIni)("Neto").ToString = 0 And dt.Rows(pIni)("Exento").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "31"
                    ElseIf tipoDocumento = aTipoDoc(15) And dt.Rows(pIni)("Iva").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "4"
                    End If
                    ' Val gives the leading number of NroDoc, or 0 when there is none.
                    objXLApp.Sheets(1).Range("U" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("NroDoc").ToString)
                    ' Only the first ten characters of each date's text form are kept.
                    objXLApp.Sheets(1).Range("V" + CStr(filaEscritura)).Value = Mid(dt.Rows(pIni)("FEmision").ToString, 1, 10)
                    objXLApp.Sheets(1).Range("W" + CStr(filaEscritura)).Value = Mid(dt.Rows(pIni)("FechaVence").ToString, 1, 10)

                ElseIf dt.Rows(pIni)("TipoTotal").ToString = "Iva" Or dt.Rows(pIni)("TipoTotal").ToString = "Iva Retencion" Then
                    objXLApp.Sheets(1).Range("S" + CStr(filaEscritura)).Value = ""
                    objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = ""
                    objXLApp.Sheets(1).Range("U" + CStr(filaEscritura)).Value = ""
                Else
                    If dt.Rows(pIni)("Clasificador").ToString = "" Then
                        objXLApp.Sheets(1).Range("S" + CStr(filaEscritura)).Value = dt.Rows(pIni)("Clasificador").ToString
                    Else
                        ' InStr below 2 means no hyphen (0) or a hyphen in first place (1), and
                        ' then the whole Clasificador is written. Otherwise only the part before
                        ' the first hyphen is written, so "AB-12" gives "AB".
                        If InStr(dt.Rows(pIni)("Clasificador").ToString, "-") < 2 Then
                            objXLApp.Sheets(1).Range("S" + CStr(filaEscritura)).Value = dt.Rows(pIni)("Clasificador").ToString
                        Else
                            objXLApp.Sheets(1).Range("S" + CStr(filaEscritura)).Value = Mid(dt.Rows(pIni)("Clasificador").ToString, 1, (InStr(dt.Rows(pIni)("Clasificador").ToString, "-") - 1))
                        End If
                    End If
                    objXLApp.Sheets(1).Range("T" + CStr(filaEscritura)).Value = "OE"
                    objXLApp.Sheets(1).Range("U" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("NroDoc").ToString)
                    objXLApp.Sheets(1).Range("V" + CStr(filaEscritura)).Value = Mid(dt.Rows(pIni)("FEmision").ToString, 1, 10)
                    objXLApp.Sheets(1).Range("W" + CStr(filaEscritura)).Value = Mid(dt.Rows(pIni)("FechaVence").ToString, 1, 10)
                End If
                ' X repeats the code chosen for T, using the same tests in the same order, and Y
                ' repeats the document number.
                If dt.Rows(pIni)("TipoTotal").ToString = "Total" Then
                    If tipoDocumento = aTipoDoc(0) And dt.Rows(pIni)("Neto").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "1"
                    ElseIf tipoDocumento = aTipoDoc(15) And dt.Rows(pIni)("Iva").ToString = 0 Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "14"
                    ElseIf tipoDocumento = aTipoDoc(16) And dt.Rows(pIni)("Iva").ToString = 0 Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "15"
                    ElseIf tipoDocumento = aTipoDoc(0) And dt.Rows(pIni)("Neto").ToString = 0 And dt.Rows(pIni)("Exento").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "18"
                    ElseIf tipoDocumento = aTipoDoc(1) Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "2"
                    ElseIf tipoDocumento = aTipoDoc(3) Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "23"
                    ElseIf tipoDocumento = aTipoDoc(9) And dt.Rows(pIni)("Neto").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "26"
                    ElseIf tipoDocumento = aTipoDoc(16) And dt.Rows(pIni)("Iva").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "27"
                    ElseIf tipoDocumento = aTipoDoc(10) Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "28"
                    ElseIf tipoDocumento = aTipoDoc(11) Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "29"
                    ElseIf tipoDocumento = aTipoDoc(2) Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "3"
                    ElseIf tipoDocumento = aTipoDoc(9) And dt.Rows(pIni)("Neto").ToString = 0 And dt.Rows(pIni)("Exento").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "31"
                    ElseIf tipoDocumento = aTipoDoc(15) And dt.Rows(pIni)("Iva").ToString <> 0 Then
                        objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "4"
                    End If
                    objXLApp.Sheets(1).Range("Y" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("NroDoc").ToString)
                ElseIf dt.Rows(pIni)("TipoTotal").ToString = "Iva" Or dt.Rows(pIni)("TipoTotal").ToString = "Iva Retencion" Then
                    objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = ""
                    objXLApp.Sheets(1).Range("Y" + CStr(filaEscritura)).Value = ""
                Else
                    objXLApp.Sheets(1).Range("X" + CStr(filaEscritura)).Value = "OE"
                    objXLApp.Sheets(1).Range("Y" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("NroDoc").ToString)
                End If
                ' The amounts are written only on Total rows. Other rows leave AA to AD and AJ as
                ' they were in the sheet.
                If dt.Rows(pIni)("TipoTotal").ToString = "Total" Then
                    objXLApp.Sheets(1).Range("AA" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("Exento").ToString)
                    objXLApp.Sheets(1).Range("AB" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("Neto").ToString)
                    objXLApp.Sheets(1).Range("AC" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("Iva").ToString)
                    objXLApp.Sheets(1).Range("AD" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("IvaRet").ToString)
                    objXLApp.Sheets(1).Range("AJ" + CStr(filaEscritura)).Value = Val(dt.Rows(pIni)("Total").ToString)
                End If
                objXLApp.Sheets(1).Range("AM" + CStr(filaEscritura)).Value = i
            Next
            ' The workbook is saved over the chosen file. Both references are then set to Nothing,
            ' so Finally does not close or quit them a second time.
            objXLWb.Close(SaveChanges:=True)
            objXLApp.Quit()
            objXLWb = Nothing
            objXLApp = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' These run only after a failure, while the references are still set: the workbook
            ' closes without saving what was written, and Excel quits. The connection is closed on
            ' either path.
            If objXLWb IsNot Nothing Then objXLWb.Close(SaveChanges:=False)
            If objXLApp IsNot Nothing Then objXLApp.Quit()
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' The help form is shown modeless, so it stays open beside this form. It is keyed by this
    ''' form's name rather than by a number like the one ButtonAyudaUbic sets.
    ''' </summary>
    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        VELTEVIK_LlaveActual = "FormECompraDocDespacho"
        f.Show()
    End Sub

End Class
