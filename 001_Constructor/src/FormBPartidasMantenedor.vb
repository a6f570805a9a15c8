' Lets the user search work items through a stored procedure, pick one to list the budgets that
' hold a version of it, then pick one of those budgets to show its unit-price breakdown,
' sub-analysis rows and totals. Data moves left to right: Buscar fills DGVBuscar, Editar passes
' the chosen item code to Buscar_Versiones, which fills DGVBuscar1, and Ver_PU copies the chosen
' budget's id, client and company into txtIdPpto, XCliente and XEmpresa before Llena_DetallePU,
' Llena_Sumas and Llena_CamposSubAna query with them. The form reaches other forms only through
' shared VELTEVIK_ globals: it reads the action and key on load, sets them before opening the edit
' dialog, and in select mode writes the picked item and budget into VELTEVIK_varstr and
' VELTEVIK_varnum values before closing. Option Compare Text makes every string comparison here
' case-insensitive, including the action names.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class FormBPartidasMantenedor
    ''' <summary>
    ''' Copy of VELTEVIK_AccionActual taken on load, so the global can change later, as
    ''' ButtonAyudaGrupo does, without changing this form's mode.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Item code handed in through VELTEVIK_LlaveActual; Inicia_campos puts it in the code filter,
    ''' so the first search is narrowed to it.
    ''' </summary>
    Public wpartida As String
    ''' <summary>
    ''' Item code that Buscar tries to select and scroll to after reloading DGVBuscar; an empty
    ''' value means no repositioning.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Client and company come from the budget row picked in Ver_PU and are sent by the three
    ''' detail loads; while unset they go out as empty strings.
    ''' </summary>
    Public XCliente As String
    Public XEmpresa As String
    ''' <summary>
    ''' Analysis id that Llena_DetallePU selects in DGVRecursos; for a Long, comparing with Nothing
    ''' tests for 0, so the 0 set on load means no repositioning.
    ''' </summary>
    Public KeyBuscar2 As Long
    Public wIdPptoOrigen As Long 'define si es desde uno de los pptos que se crea la partida
    Public xPartida As String
    Public xDescripcion As String
    Public xUnidad As String

    Private Sub FormBPartidasMantenedor_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


    End Sub

    Private Sub FormBPartidasMantenedor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ClearMemory runs on every close, including the close that ends a Seleccionar pick.
        ClearMemory()
    End Sub

    Private Sub FormBPartidasMantenedor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Buscar la última versión activa de la partida actual
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        KeyBuscar2 = 0
        wpartida = VELTEVIK_LlaveActual


        Inicia_campos()
        Inicia_Usuario()
        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar1("Editar")

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    ''' <summary>
    ''' The Seleccionar button is visible only when the form was opened with VELTEVIK_AccionActual =
    ''' "Seleccionar", so this path runs only for a caller that expects a pick.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar1("Seleccionar")
    End Sub

    ''' <summary>
    ''' Single click, double click and content click on the item grid all reload the versions list
    ''' for the current item.
    ''' </summary>
    Private Sub DGVBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.Click
        Editar("Versiones")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Versiones")
    End Sub

    Private Sub DGVBuscar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar1.Click
        ' Editing and selecting need a budget row, so these buttons stay off after each Buscar
        ' until a row of the versions grid is clicked.
        ButtonEditar.Enabled = True
        ButtonSeleccionar.Enabled = True
        Ver_PU()
    End Sub

    Private Sub Nuevo()
        Dim NuevoF As New FormEPartidasSub

        ' The shared globals tell the edit form to start empty. After it closes, VELTEVIK_LlaveActual
        ' holds whatever key the dialog left there, and Buscar scrolls to that key.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = 0
        NuevoF.ShowDialog()

        ' Clearing the code and name filters widens the reload, so the key returned by the dialog
        ' can be found even if it does not match the old filters.
        TxtPartida.Text = ""
        KeyBuscar = VELTEVIK_LlaveActual
        TxtNombre.Text = ""
        Buscar()
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' Nothing happens unless the item grid's current cell is also selected, so a click that
        ' leaves no selected cell keeps the versions list as it is.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                If Param = "Versiones" Then
                    Buscar_Versiones(DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value)

                End If
            End If
        End If
    End Sub

    Private Sub Editar1(ByVal Param As String)
        Dim NuevoF As New FormEPartidasSub
        ' Both actions need a selected cell in the versions grid, while the item columns are read
        ' from whatever row is current in the item grid.
        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected Then

                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' The item code comes from the left grid, and VELTEVIK_LlaveActual2 takes the
                    ' budget id from the right grid, so the edit form opens that budget's version
                    ' of the item.
                    VELTEVIK_LlaveActual = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar1.Item("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                    NuevoF.ShowDialog()

                    TxtPartida.Text = ""
                    KeyBuscar = VELTEVIK_LlaveActual
                    TxtNombre.Text = ""
                    Buscar()
                ElseIf Param = "Seleccionar" Then
                    'PASANDO AL PRESUPUESTO...

                    VELTEVIK_varstr1 = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value

                    ' The pick reaches the caller only through these globals, with price, budget
                    ' id and budget number converted to Double; the caller reads them after this
                    ' dialog closes.
                    VELTEVIK_varnum1 = CDbl(DGVBuscar1.Item("PUnitario", DGVBuscar1.CurrentCell.RowIndex).Value)
                    VELTEVIK_varnum2 = CDbl(DGVBuscar1.Item("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value)
                    VELTEVIK_varnum3 = CDbl(DGVBuscar1.Item("NroPpto", DGVBuscar1.CurrentCell.RowIndex).Value)
                    VELTEVIK_varstr4 = DGVBuscar1.Item("NombrePpto", DGVBuscar1.CurrentCell.RowIndex).Value


                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        'Tabla de Partidas
        Abre_Coneccion(False)
        ' Empty filter boxes are sent as empty strings, so the stored procedure receives all six
        ' parameters on every search.
        Dim sqlstr As String = "exec TORVEREX_mpartidas_buscarXX @cliente, @empresa, @partida, @nombre, @grupo, @nombregrupo"
        Dim ad As New SqlDataAdapter(sqlstr, Conn)
        ad.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        ad.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        ad.SelectCommand.Parameters.AddWithValue("@partida", IIf(TxtPartida.Text <> "", TxtPartida.Text, ""))
        ad.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        ad.SelectCommand.Parameters.AddWithValue("@grupo", IIf(TxtGrupo.Text <> "", TxtGrupo.Text, ""))
        ad.SelectCommand.Parameters.AddWithValue("@nombregrupo", IIf(TxtNombreGrupo.Text <> "", TxtNombreGrupo.Text, ""))
        Dim bs As New BindingSource
        Dim tb As New DataTable
        Try
            ' If the query fails the error is shown and the grid is bound to the still-empty
            ' table, so the list is cleared rather than left stale.
            ad.Fill(tb)
            bs.DataSource = tb
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        'Datagrid
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> "" Then

            ' Find returns -1 when KeyBuscar is not in the results; the position is still set, but
            ' scrolling needs a real index, e.g. Find returning 12 puts row 12 at the top of the
            ' view.
            Dim i As Integer = bs.Find("Partida", KeyBuscar)
            bs.Position = i
            DGVBuscar.DataSource = bs

            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
        ' Passing an empty code empties the versions grid and, through Buscar_Versiones, blanks
        ' TxtPartida and TxtPartida2 and resets txtIdPpto to 0 before the detail grids and totals
        ' reload for that empty key.
        Buscar_Versiones("")
        ButtonEditar.Enabled = False
        ButtonSeleccionar.Enabled = False
    End Sub

    ''' <summary>
    ''' The wpartida parameter hides the field of the same name, so the field keeps its load value.
    ''' The code is written into TxtPartida, which makes the next Buscar filter on it, and into
    ''' TxtPartida2, which the detail queries read.
    ''' </summary>
    Private Sub Buscar_Versiones(ByVal wpartida As String)
        'Tabla de Partidas
        Abre_Coneccion(False)
        Dim sqlstr As String = "exec TORVEREX_mpartidas_buscarVersionesXX @cliente, @empresa, @partida"
        Dim ds As New DataSet
        Dim adapter As New SqlDataAdapter(sqlstr, Conn)
        adapter.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        adapter.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        adapter.SelectCommand.Parameters.AddWithValue("@partida", If(wpartida, ""))

        Try
            adapter.Fill(ds, "Partidas")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        'Datagrid
        DGVBuscar1.DataSource = ds.Tables("Partidas")
        DGVBuscar1.Refresh()


        DGVBuscar1.DataSource = ds.Tables("Partidas")
        DGVBuscar1.Refresh()


        ' With the id at 0 the detail queries run for budget 0 until Ver_PU puts a real budget id
        ' here.
        txtIdPpto.Text = 0
        TxtPartida.Text = wpartida
        TxtPartida2.Text = wpartida
        Llena_DetallePU()
        Llena_CamposSubAna()
        Llena_Sumas()

    End Sub

    Private Sub Imprimir()
        Dim rpt As ReportDocument = New ReportDocument
        Dim NuevoF As New FormInformes

        ' The report file comes from the VELTEVIK_RutaInformes folder; each table's logon is then
        ' replaced so the report reads from the configured server and database instead of those
        ' stored in the file.
        rpt.Load(VELTEVIK_RutaInformes & "\Lis_Partidas.rpt")
        rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        'para conectarme en el servidor se requiere entregar los datos de conexion
        Dim ConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        For Each table As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
            With ConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With

            With table
                Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
                TableLogOnInfo.ConnectionInfo = ConnectionInfo
                table.ApplyLogOnInfo(TableLogOnInfo)
                table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' The location is qualified with database and dbo schema, e.g. table Partidas in
                ' database D becomes D.dbo.Partidas.
                table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
            End With
        Next

        ' The report gets the same filter values as the on-screen search and is always ordered by
        ' Partida.
        rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        rpt.SetParameterValue("@partida", TxtPartida.Text)
        rpt.SetParameterValue("@nombre", TxtNombre.Text)
        rpt.SetParameterValue("@grupo", TxtGrupo.Text)
        rpt.SetParameterValue("@nombregrupo", TxtNombreGrupo.Text)
        rpt.SetParameterValue("@orden", "Partida")


        NuevoF.CrystalReportViewer1.ReportSource = rpt
        NuevoF.ShowDialog()
        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after it has been viewed.
        rpt.Close()
        rpt.Dispose()

    End Sub

    Private Sub Inicia_campos()
        TxtPartida.Text = wpartida 'Aqui carga la partida que fue seleccionada en la matriz de costructor y que quiere buscar
        ' Lee_Opciones supplies default name and group-name filters; the group code always starts
        ' empty.
        TxtNombre.Text = Lee_Opciones("DefNombrePartida")
        TxtGrupo.Text = ""
        TxtNombreGrupo.Text = Lee_Opciones("DefNombreGrupo")
        ButtonEditar.Enabled = False

        'CONFIGURA DATAGRID
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False

        'Si la llamada es a través del seleccionar
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub

    Private Sub Inicia_Usuario()
        ' When Valida_Usuario returns False for these arguments, only the Nuevo button is turned
        ' off here.
        If Not Valida_Usuario("C2", 2) Then ButtonNuevo.Enabled = False
    End Sub

    Private Sub ButtonAyudaGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaGrupo.Click
        Dim NuevoF As New FormEPartidasGrupo
        ' Clearing the slots first means a group dialog closed without a pick leaves TxtGrupo
        ' empty, which removes the group filter.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        NuevoF.ShowDialog()

        TxtGrupo.Text = VELTEVIK_varstr1

    End Sub

    Private Sub Llena_DetallePU()
        'Tabla de recursos del APU
        Abre_Coneccion(False)

        ' Val turns the budget id text into a number, so text that is not numeric is sent as 0;
        ' the id is placed in the command text while the other values go as parameters.
        Dim adapter As New SqlDataAdapter("exec TORVEREX_obrapresupanalisis_buscar @cliente, @empresa," & Val(txtIdPpto.Text) & ", @partida", Conn)
        ' This uses the client and company of the budget row chosen in Ver_PU, not VELTEVIK_Cliente and
        ' VELTEVIK_Empresa, so the breakdown comes from the budget's owner.
        adapter.SelectCommand.Parameters.AddWithValue("@cliente", If(XCliente, ""))
        adapter.SelectCommand.Parameters.AddWithValue("@empresa", If(XEmpresa, ""))
        adapter.SelectCommand.Parameters.AddWithValue("@partida", TxtPartida2.Text)
        Dim bs As New BindingSource
        Dim table As New DataTable
        ' There is no Catch, so a failed query still closes the connection in Finally and the
        ' exception goes on to the caller.
        Try
            adapter.Fill(table)
        Finally
            Cierra_Coneccion()
        End Try
        bs.DataSource = table
        DGVRecursos.DataSource = bs.DataSource


        If KeyBuscar2 <> Nothing Then
            Dim i As Integer = bs.Find("IdAnalisis", KeyBuscar2)
            bs.Position = i
            DGVRecursos.DataSource = bs

            If i >= 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = i
            End If
        End If


    End Sub


    Private Sub DGVBuscar1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar1.DoubleClick
        Ver_PU()
    End Sub

    Private Sub Ver_PU()

        ' The budget id, client, company, number and name, plus the current item code, must be
        ' copied in before the three detail loads, because those loads read these boxes and fields
        ' rather than the grids.
        If Not IsNothing(DGVBuscar1.CurrentCell) Then
            If DGVBuscar1.CurrentCell.Selected Then
                txtIdPpto.Text = DGVBuscar1.Item("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                XCliente = DGVBuscar1.Item("Cliente", DGVBuscar1.CurrentCell.RowIndex).Value
                XEmpresa = DGVBuscar1.Item("Empresa", DGVBuscar1.CurrentCell.RowIndex).Value
                TxtPartida2.Text = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNumPto.Text = DGVBuscar1.Item("NroPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                TxtNombrePresupuesto.Text = DGVBuscar1.Item("NombrePpto", DGVBuscar1.CurrentCell.RowIndex).Value

                Llena_DetallePU()
                Llena_Sumas()
                Llena_CamposSubAna()
            End If
        End If
    End Sub

    Private Sub Llena_Sumas()
        'Llena sumas de pu
        If TxtPartida2.Text <> "" Then
            Abre_Coneccion(False)

            Dim cmd As New SqlCommand
            cmd.CommandText = String.Format("exec TORVEREX_mpartidas_editar @cliente, @empresa, @idppto, @partida")
            cmd.Parameters.AddWithValue("@cliente", If(XCliente, ""))
            cmd.Parameters.AddWithValue("@empresa", If(XEmpresa, ""))
            cmd.Parameters.AddWithValue("@idppto", txtIdPpto.Text)
            cmd.Parameters.AddWithValue("@partida", TxtPartida2.Text)

            cmd.Connection = Conn
            Dim reader As SqlDataReader = Nothing
            Try
            reader = cmd.ExecuteReader()

            ' Only the first row is read. A DBNull column shows as an empty box and a numeric one
            ' is reformatted with two decimals and group separators, e.g. 1234.5 shows as 1,234.50
            ' under a culture using those separators.
            If reader.Read Then
                TxtSumaVU.Text = IIf(System.DBNull.Value.Equals(reader("SumaVU")), "", reader("SumaVU"))
                TxtSumaPorc.Text = IIf(System.DBNull.Value.Equals(reader("SumaPorc")), "", reader("SumaPorc"))
                TxtImprevistos.Text = IIf(System.DBNull.Value.Equals(reader("Imprevistos")), "", reader("Imprevistos"))
                TxtGastosGenerales.Text = IIf(System.DBNull.Value.Equals(reader("GastosGenerales")), "", reader("GastosGenerales"))
                TxtUtilidad.Text = IIf(System.DBNull.Value.Equals(reader("Utilidad")), "", reader("Utilidad"))

                TxtPUnitario.Text = IIf(System.DBNull.Value.Equals(reader("PUnitario")), "", reader("PUnitario"))

                If IsNumeric(TxtSumaVU.Text) Then
                    TxtSumaVU.Text = CDbl(TxtSumaVU.Text).ToString("N2")
                End If

                If IsNumeric(TxtSumaPorc.Text) Then
                    TxtSumaPorc.Text = CDbl(TxtSumaPorc.Text).ToString("N2")
                End If

                If IsNumeric(TxtImprevistos.Text) Then
                    TxtImprevistos.Text = CDbl(TxtImprevistos.Text).ToString("N2")
                End If

                If IsNumeric(TxtGastosGenerales.Text) Then
                    TxtGastosGenerales.Text = CDbl(TxtGastosGenerales.Text).ToString("N2")
                End If

                If IsNumeric(TxtUtilidad.Text) Then
                    TxtUtilidad.Text = CDbl(TxtUtilidad.Text).ToString("N2")
                End If

                If IsNumeric(TxtPUnitario.Text) Then
                    TxtPUnitario.Text = CDbl(TxtPUnitario.Text).ToString("N2")
                End If
            End If
            Finally
                ' The reader is closed before the connection, whether or not the read succeeded.
                If reader IsNot Nothing Then reader.Close()
                Cierra_Coneccion()
            End Try
        End If
    End Sub

    Private Sub ButtonVerPto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPto.Click

    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        Editar("Versiones")

    End Sub

    Private Sub ButtonVerPU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPU.Click
        Ver_PU()
    End Sub

    Private Sub Llena_CamposSubAna()
        'Tabla de materiales
        Abre_Coneccion(False)

        ' Parameters go in the order id, item, client, company, unlike the client-first order of
        ' the other queries here.
        Dim adapter As New SqlDataAdapter("exec TORVEREX_ObraPrespSubAnalisis_Buscar @idppto, @partida, @cliente, @empresa", Conn)
        adapter.SelectCommand.Parameters.AddWithValue("@idppto", txtIdPpto.Text)
        adapter.SelectCommand.Parameters.AddWithValue("@partida", TxtPartida2.Text)
        adapter.SelectCommand.Parameters.AddWithValue("@cliente", If(XCliente, ""))
        adapter.SelectCommand.Parameters.AddWithValue("@empresa", If(XEmpresa, ""))
        Dim bs As New BindingSource
        Dim table As New DataTable
        ' Fill has no Try here, so a failed query raises to the caller.
        adapter.Fill(table)
        bs.DataSource = table
        DGVPartidas.DataSource = bs.DataSource

        Cierra_Coneccion()


        If KeyBuscar2 <> Nothing Then
            Dim i As Integer = bs.Find("IdDet", KeyBuscar)
            bs.Position = i
            DGVPartidas.DataSource = bs

            If i >= 0 Then
                DGVPartidas.FirstDisplayedScrollingRowIndex = i
            End If
        End If
        Cierra_Coneccion()
        DGVPartidas.Refresh()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Abre_Coneccion(False)
            ' The version to delete is named by the current rows of both grids, with the session
            ' client and company rather than XCliente and XEmpresa.
            Dim cmd As New SqlCommand("TORVEREX_mpartidas_Eliminar", Conn)
            cmd.CommandType = System.Data.CommandType.StoredProcedure

            Dim parCodigo As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parCodigo.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(parCodigo)

            Dim parCliente As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parCliente.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(parCliente)

            Dim parIdPpto As New SqlParameter("@idppto", SqlDbType.BigInt)
            ' Val turns an empty or non-numeric id into 0; if either grid has no current cell, the
            ' resulting exception is caught and shown in a message box.
            parIdPpto.Value = Val(DGVBuscar1.Item("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value)
            cmd.Parameters.Add(parIdPpto)

            Dim parpartida As New SqlParameter("@Partida", SqlDbType.VarChar, 15)
            parpartida.Value = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(parpartida)

            cmd.ExecuteReader()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
        ' The grids are not reloaded here, so the deleted version stays listed until the next
        ' search; the shared key is cleared even when the delete failed.
        VELTEVIK_LlaveActual = ""
    End Sub
End Class
