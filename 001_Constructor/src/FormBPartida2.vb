' Lets the user search items (partidas) and browse their budget versions and price breakdowns, and
' in selection mode returns the chosen item and budget to whoever opened the form. A search fills
' the top grid through a stored procedure. Clicking an item loads its versions into the second
' grid, and clicking a version loads the resource detail, the sub-analyses and the totals. The
' form talks to other forms only through the shared VELTEVIK_ globals: it reads the action and key
' on load, sets them before opening the edit dialog, and writes results before closing. Option
' Compare Text makes string tests such as Param = "Editar" case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBPartida2

    ''' <summary>
    ''' The form's own copy of the action it was opened with. Nuevo and Editar1 overwrite the global
    ''' before opening the edit dialog, and this copy keeps the original value.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Item code received on load through VELTEVIK_LlaveActual, used to prefill the item filter.
    ''' </summary>
    Public wpartida As String
    ''' <summary>
    ''' Item code that Buscar repositions the top grid on after reloading; an empty string means no
    ''' repositioning.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' When nonzero, the detail grids reposition after reload; this form only ever sets it to 0.
    ''' </summary>
    Public KeyBuscar2 As Long
    Public wIdPptoOrigen As Long
    Public xPartida As String
    Public xDescripcion As String
    Public xUnidad As String
    ''' <summary>
    ''' Item filter actually sent by the last search. It is kept because Buscar_Versiones overwrites
    ''' TxtPartida after every search, and Imprimir must print with the filter that produced the
    ''' list.
    ''' </summary>
    Private wPartidaBuscada As String = ""

    'MOD_AccionActual = Acción
    '"Seleccionar" = buscando desde que se llamó

    Private Sub FormBPartidas_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormBPartidas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The global action and key are copied first, because Inicia_campos reads both. Inicia_Usuario
    ''' runs after Inicia_campos so the permission check has the last word on ButtonNuevo. The first
    ''' search then runs with the prefilled filters.
    ''' </summary>
    Private Sub FormBPartidas_Load(sender As Object, e As EventArgs) Handles Me.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        KeyBuscar2 = 0
        wpartida = VELTEVIK_LlaveActual
        Inicia_campos()
        Inicia_Usuario()    'Hace visible los controles, dependiendo de los permisos del Usuario

        Buscar()

    End Sub
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Editar1("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    ''' <summary>
    ''' Both Editar and Seleccionar need a selected row in the versions grid, and ButtonSeleccionar
    ''' is visible only in selection mode.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Editar1("Seleccionar")
    End Sub

    ''' <summary>
    ''' A click, a double-click or a cell-content click on the top grid all load the versions of its
    ''' current row.
    ''' </summary>
    Private Sub DGVBuscar_Click(sender As Object, e As EventArgs) Handles DGVBuscar.Click
        Editar("Versiones")
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Versiones")
    End Sub


    ''' <summary>
    ''' The buttons are enabled only once a version is clicked, and Buscar disables them again, so
    ''' they always refer to a version row.
    ''' </summary>
    Private Sub DGVBuscar1_Click(sender As Object, e As EventArgs) Handles DGVBuscar1.Click
        ButtonEditar.Enabled = True
        ButtonSeleccionar.Enabled = True
        Ver_PU()

    End Sub
    ''' <summary>
    ''' Sets the globals so the edit dialog opens with no key, for a new item. Only the item and
    ''' name filters are cleared afterwards, so the group and Vigente filters still apply to the
    ''' reload.
    ''' </summary>
    Private Sub Nuevo()
        Dim frm As New FormEPartidasSub

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = 0

        frm.ShowDialog()

        TxtPartida.Text = ""
        ' The edit dialog hands back its key through VELTEVIK_LlaveActual. Buscar uses it to reposition
        ' on the new or edited item.
        KeyBuscar = VELTEVIK_LlaveActual
        TxtNombre.Text = ""
        Buscar()

    End Sub

    ''' <summary>
    ''' Does nothing unless the top grid has a current cell that is selected; any Param other than
    ''' "Versiones" is ignored.
    ''' </summary>
    Private Sub Editar(Param As String)

        If Not IsNothing(DGVBuscar.CurrentCell) = True Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Versiones" Then
                    ' For example, a current row with Partida "A1" loads the versions of "A1" and
                    ' puts "A1" into TxtPartida.
                    Buscar_Versiones(DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value)
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Acts only when a version row is selected and Valida_UsuarioObra accepts that row's IdPpto.
    ''' The item code comes from the top grid's current row and the budget fields from the versions
    ''' grid. The dialog is created up front but shown only for "Editar".
    ''' </summary>
    Private Sub Editar1(Param As String)
        Dim frm As New FormEPartidasSub

        If Not IsNothing(DGVBuscar1.CurrentCell) = True Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                If Valida_UsuarioObra(DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value) Then
                    If Param = "Editar" Then

                        VELTEVIK_AccionActual = "Editar"
                        ' The dialog gets the item code plus the budget id as its key pair.
                        VELTEVIK_LlaveActual = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual3 = 0    'sin uso

                        KeyBuscar = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                        frm.ShowDialog()

                        TxtPartida.Text = ""
                        KeyBuscar = VELTEVIK_LlaveActual
                        TxtNombre.Text = ""
                        Buscar()

                    ElseIf Param = "Seleccionar" Then

                        ' Selection mode returns the chosen item and budget through the VELTEVIK_var
                        ' globals and then closes. The caller reads them after its own ShowDialog
                        ' returns.
                        VELTEVIK_varstr1 = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value 'cod 
                        VELTEVIK_varstr2 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value 'nombre 
                        VELTEVIK_varstr3 = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value 'Unidad
                        VELTEVIK_varnum1 = DGVBuscar1("PUnitario", DGVBuscar1.CurrentCell.RowIndex).Value 'PUnitario 
                        VELTEVIK_varnum2 = DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value 'IdPpto 
                        VELTEVIK_varnum3 = DGVBuscar1("NroPpto", DGVBuscar1.CurrentCell.RowIndex).Value 'NroPpto
                        VELTEVIK_varstr4 = DGVBuscar1("NombrePpto", DGVBuscar1.CurrentCell.RowIndex).Value 'Nombre Ppto

                        ' Closing ends the caller's ShowDialog, after which the caller reads the
                        ' VELTEVIK_var values.
                        Me.Close()

                    End If
                End If

            End If

        End If


    End Sub


    ''' <summary>
    ''' Runs the search procedure with the client, company and five filter values; an empty box
    ''' sends an empty string. If Fill fails, the error is shown and the grid is bound to an empty
    ''' table.
    ''' </summary>
    Private Sub Buscar()
        Dim strsql As String
        Dim da As SqlDataAdapter, ds As DataTable
        Dim bs As BindingSource

        Abre_Coneccion(False)

        strsql = "exec TORVEREX_mpartidas_buscar @Cliente,@Empresa"   'funcion de parametros

        strsql = strsql & ",@Partida"
        strsql = strsql & ",@Nombre"
        strsql = strsql & ",@Grupo"
        strsql = strsql & ",@NombreGrupo"
        strsql = strsql & ",@Vigente"
        da = New SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Partida", IIf(TxtPartida.Text <> "", TxtPartida.Text, ""))
        wPartidaBuscada = TxtPartida.Text
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Grupo", IIf(TxtGrupo.Text <> "", TxtGrupo.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@NombreGrupo", IIf(TxtNombreGrupo.Text <> "", TxtNombreGrupo.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Vigente", IIf(ComboVigente.Text <> "", ComboVigente.Text, ""))

        bs = New BindingSource
        ds = New DataTable
        Try
            da.Fill(ds)
            bs.DataSource = ds
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Cierra_Coneccion()

        ' The plain DataTable is bound first. When a key is pending, the grid is rebound to the
        ' BindingSource so the position found there takes effect.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        'busca el indice registro segun KeyBuscar
        If KeyBuscar <> "" Then
            ' Find returns -1 when the code is not in the result, and in that case scrolling is
            ' skipped.
            Dim RowToSelect As Integer = bs.Find("Partida", KeyBuscar)
            bs.Position = RowToSelect
            DGVBuscar.DataSource = bs

            'posiciona el scrolls en el registro
            If Not RowToSelect < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = RowToSelect
            End If
        End If

        ' Passing an empty code empties the versions grid and the detail views, and also blanks
        ' TxtPartida, so the filter box is always empty after a search.
        Buscar_Versiones("")

        ButtonEditar.Enabled = False
        ButtonSeleccionar.Enabled = False

    End Sub

    ''' <summary>
    ''' The parameter hides the wpartida field. Results go into the DataSet table "Partidas".
    ''' </summary>
    Private Sub Buscar_Versiones(ByVal wpartida As String)
        Dim strsql As String
        Dim da As SqlDataAdapter, ds As DataSet

        Abre_Coneccion(False)

        strsql = "exec TORVEREX_mpartidas_buscarVersiones @Cliente,@Empresa,@Partida"   'funcion de parametros

        ds = New DataSet
        da = New SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Partida", wpartida)
        Try
            da.Fill(ds, "Partidas")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar1.DataSource = ds.Tables("Partidas")
        DGVBuscar1.Refresh()

        DGVBuscar1.DataSource = ds.Tables("Partidas")
        DGVBuscar1.Refresh()

        ' The budget id is reset to 0, so the detail views that follow are queried for the item
        ' with no version chosen until Ver_PU sets a real id.
        txtIdPpto.Text = 0
        TxtPartida.Text = wpartida
        TxtPartida2.Text = wpartida
        Llena_DetallePU()
        Llena_CamposSubAna()
        Llena_Sumas()

    End Sub

    ''' <summary>
    ''' Loads the list report from VELTEVIK_RutaInformes and applies the connection's server,
    ''' database and login to every table in it. Each table's location is pointed at
    ''' database.dbo.table. The filters are passed as report parameters in the same shape as the
    ''' search, with a fixed "Partida" order. The viewer runs modally, so the report is closed and
    ''' disposed only after the user closes it.
    ''' </summary>
    Private Sub Imprimir()
        Dim x As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Frm As New FormInformes

        x.Load(VELTEVIK_RutaInformes & "\Lis_Partidas.rpt")
        x.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        myTables = x.Database.Tables
        For Each myTable In myTables
            With myConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            myTableLogonInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
        Next

        x.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        x.SetParameterValue("@empresa", VELTEVIK_Empresa)

        ' wPartidaBuscada is used rather than TxtPartida, because that box has been blanked since
        ' the search ran.
        x.SetParameterValue("@partida", wPartidaBuscada)
        x.SetParameterValue("@nombre", TxtNombre.Text)
        x.SetParameterValue("@grupo", TxtGrupo.Text)
        x.SetParameterValue("@nombregrupo", TxtNombreGrupo.Text)
        x.SetParameterValue("@Vigente", ComboVigente.Text)
        x.SetParameterValue("@orden", "Partida")

        Frm.CrystalReportViewer1.ReportSource = x
        Frm.ShowDialog()
        x.Close()
        x.Dispose()

    End Sub

    Private Sub Inicia_campos()

        TxtPartida.Text = wpartida
        ' The name and group-name filters start from stored options read through Lee_Opciones.
        TxtNombre.Text = Lee_Opciones("DefNombrePartida")
        TxtGrupo.Text = ""
        TxtNombreGrupo.Text = Lee_Opciones("DefNombreGrupo")

        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ' Index 1 is "Si", so the first search lists only items with Vigente "Si"; the empty first
        ' entry removes that filter.
        ComboVigente.SelectedIndex = 1

        ButtonEditar.Enabled = False

        ' With single full-row selection in both grids, CurrentCell.RowIndex identifies exactly
        ' one selected row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False


        If MOD_AccionActual = "Seleccionar" Then
            ' The Select button is shown only when the form was opened with VELTEVIK_AccionActual =
            ' "Seleccionar".
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If


    End Sub


    Private Sub Inicia_Usuario()
        'verifica si usuario tiene permisos para esta función
        If Valida_Usuario("C2", 2) = False Then ButtonNuevo.Enabled = False
    End Sub


    Private Sub ButtonAyudaGrupo_Click(sender As Object, e As EventArgs) Handles ButtonAyudaGrupo.Click


        Dim frm As New FormEPartidasGrupo

        ' The return slots are cleared first, so if the group picker closes without choosing,
        ' TxtGrupo ends up empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()

        'Valores devueltos
        TxtGrupo.Text = VELTEVIK_varstr1
    End Sub


    ''' <summary>
    ''' Val turns non-numeric text into 0. Fill is not inside a Try, so a database error here
    ''' propagates to the caller. Repositioning looks up IdAnalisis only when KeyBuscar2 is nonzero.
    ''' </summary>
    Private Sub Llena_DetallePU()
        Dim da As SqlDataAdapter, ds As DataTable
        Dim bs As BindingSource


        Abre_Coneccion(False)

        da = New SqlDataAdapter("exec TORVEREX_obrapresupanalisis_buscar @Cliente,@Empresa,@IdPpto,@Partida", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", Val(txtIdPpto.Text))
        da.SelectCommand.Parameters.AddWithValue("@Partida", TxtPartida2.Text)
        bs = New BindingSource
        ds = New DataTable

        da.Fill(ds)
        bs.DataSource = ds
        DGVRecursos.DataSource = bs.DataSource

        Cierra_Coneccion()

        If KeyBuscar2 <> 0 Then
            Dim RowToSelect As Integer = bs.Find("IdAnalisis", KeyBuscar2)
            bs.Position = RowToSelect
            DGVRecursos.DataSource = bs

            'posiciona el scrolls en el registro
            If Not RowToSelect < 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = RowToSelect
            End If
        End If


    End Sub


    Private Sub DGVBuscar1_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar1.DoubleClick
        Ver_PU()
    End Sub

    ''' <summary>
    ''' Copies the selected version's id, number and name, plus the top grid's current item code,
    ''' into the text boxes. It then reloads the resource detail, the totals and the sub-analyses,
    ''' all of which read those boxes.
    ''' </summary>
    Private Sub Ver_PU()
        If Not IsNothing(DGVBuscar1.CurrentCell) = True Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                txtIdPpto.Text = DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                ' Setting KeyBuscar makes the next Buscar reposition on this item.
                KeyBuscar = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                TxtPartida2.Text = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNumPto.Text = DGVBuscar1("NroPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                TxtNombrePresupuesto.Text = DGVBuscar1("NombrePpto", DGVBuscar1.CurrentCell.RowIndex).Value

                Llena_DetallePU()
                Llena_Sumas()
                Llena_CamposSubAna()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Skipped when no item is chosen, for example right after a search. Only the first returned
    ''' row is read. DBNull values become empty text, and numeric values are reformatted with two
    ''' decimals; under a culture using comma grouping, 1234.5 becomes "1,234.50".
    ''' </summary>
    Private Sub Llena_Sumas()

        If Not TxtPartida2.Text = "" Then

            Abre_Coneccion(False)

            Dim sqlcmd As New SqlCommand
            sqlcmd.CommandText = String.Format("exec TORVEREX_mpartidas_editar @Cliente,@Empresa,@IdPpto,@Partida")
            sqlcmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            sqlcmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' The budget id is sent as the text in the box, not converted with Val as
            ' Llena_DetallePU does.
            sqlcmd.Parameters.AddWithValue("@IdPpto", txtIdPpto.Text)
            sqlcmd.Parameters.AddWithValue("@Partida", TxtPartida2.Text)
            sqlcmd.Connection = Conn
            Dim dr As SqlDataReader = sqlcmd.ExecuteReader()

            If dr.Read() Then

                TxtSumaVU.Text = IIf(DBNull.Value.Equals(dr("SumaVU")), "", dr("SumaVU"))
                TxtSumaPorc.Text = IIf(DBNull.Value.Equals(dr("SumaPorc")), "", dr("SumaPorc"))
                TxtImprevistos.Text = IIf(DBNull.Value.Equals(dr("Imprevistos")), "", dr("Imprevistos"))
                TxtGastosGenerales.Text = IIf(DBNull.Value.Equals(dr("GastosGenerales")), "", dr("GastosGenerales"))
                TxtUtilidad.Text = IIf(DBNull.Value.Equals(dr("Utilidad")), "", dr("Utilidad"))
                TxtPUnitario.Text = IIf(DBNull.Value.Equals(dr("PUnitario")), "", dr("PUnitario"))

                If IsNumeric(TxtSumaVU.Text) = True Then TxtSumaVU.Text = CDbl(TxtSumaVU.Text).ToString("N2")
                If IsNumeric(TxtSumaPorc.Text) = True Then TxtSumaPorc.Text = CDbl(TxtSumaPorc.Text).ToString("N2")
                If IsNumeric(TxtImprevistos.Text) = True Then TxtImprevistos.Text = CDbl(TxtImprevistos.Text).ToString("N2")
                If IsNumeric(TxtGastosGenerales.Text) = True Then TxtGastosGenerales.Text = CDbl(TxtGastosGenerales.Text).ToString("N2")
                If IsNumeric(TxtUtilidad.Text) = True Then TxtUtilidad.Text = CDbl(TxtUtilidad.Text).ToString("N2")
                If IsNumeric(TxtPUnitario.Text) = True Then TxtPUnitario.Text = CDbl(TxtPUnitario.Text).ToString("N2")

            End If
            ' The reader is closed before the shared connection is released.
            dr.Close()

            Cierra_Coneccion()

        End If

    End Sub

    Private Sub ButtonVerPto_Click(sender As Object, e As EventArgs) Handles ButtonVerPto.Click

    End Sub

    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        Editar("Versiones")
    End Sub

    Private Sub ButtonVerPU_Click(sender As Object, e As EventArgs) Handles ButtonVerPU.Click
        Ver_PU()
    End Sub

    ''' <summary>
    ''' The exec string passes its arguments by position, so the order IdPpto, Partida, Cliente,
    ''' Empresa written there is what the procedure receives, whatever the order of the AddWithValue
    ''' calls.
    ''' </summary>
    Private Sub Llena_CamposSubAna()
        Dim da As SqlDataAdapter, ds As DataTable
        Dim bs As BindingSource


        Abre_Coneccion(False)

        da = New SqlDataAdapter("exec TORVEREX_ObraPrespSubAnalisis_Buscar @IdPpto,@Partida,@Cliente,@Empresa", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", txtIdPpto.Text)
        da.SelectCommand.Parameters.AddWithValue("@Partida", TxtPartida2.Text)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        bs = New BindingSource
        ds = New DataTable

        da.Fill(ds)
        bs.DataSource = ds
        DGVPartidas.DataSource = bs.DataSource

        Cierra_Coneccion()

        If KeyBuscar2 <> 0 Then
            Dim RowToSelect As Integer = bs.Find("IdDet", KeyBuscar)
            bs.Position = RowToSelect
            DGVPartidas.DataSource = bs

            'posiciona el scrolls en el registro
            If Not RowToSelect < 0 Then
                DGVPartidas.FirstDisplayedScrollingRowIndex = RowToSelect
            End If
        End If

        Cierra_Coneccion()
        DGVPartidas.Refresh()


    End Sub


    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim frm As New FormAAyuda

        ' The help form picks its content from this form's name, passed in VELTEVIK_LlaveActual. It
        ' opens non-modal.
        VELTEVIK_LlaveActual = "FormBPartida2"

        frm.Show()
    End Sub
End Class
