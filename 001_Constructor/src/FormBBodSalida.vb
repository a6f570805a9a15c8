' Runs a search window that lists movement header rows of one movement type, filtered by the
' fields on screen, by calling a stored procedure and binding the result to a grid. On load it
' copies the action and type from shared globals, resets the filters, restricts the New button by
' user rights, and searches. It searches again whenever the form is activated, so closing the
' modal entry form refreshes the list. New and Edit pass their key and type to FormEBodSalida
' through shared globals, while select mode returns the chosen id and closes. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBBodSalida

    ''' <summary>
    ''' Copy of the action taken at load; "Seleccionar" shows the select button and makes a
    ''' double-click select the row instead of editing it.
    ''' </summary>
    Public MOD_AccionActual As String
    Public xdesde As String
    Public xTipoBod As String
    ''' <summary>
    ''' Id of the last edited row; when nonzero, Buscar moves the grid back onto that row after
    ''' refilling it.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' Activated also fires when the modal entry form closes and focus returns, so the grid picks
    ''' up what was saved there; on first show it follows Load, which has already searched once.
    ''' </summary>
    Private Sub FormBBodSalida_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Buscar()
    End Sub

    Private Sub FormBBodSalida_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBBodSalida_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Movimientos de " & VELTEVIK_AliasBodega
        Label1.Text = "Movimientos de " & VELTEVIK_AliasBodega & " Búsqueda"

        ' The action and movement type are copied from the shared globals before anything else.
        ' Nuevo, Editar and the help button later overwrite VELTEVIK_AccionActual and VELTEVIK_LlaveActual.
        ' Inicia_campos and Inicia_Usuario need these copies set first.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' vbTextCompare replaces "Bodega" in any letter case, so a key of "salida bodega" becomes
        ' "salida " followed by the alias.
        LblTipoBod.Text = Replace(VELTEVIK_LlaveActual, "Bodega", VELTEVIK_AliasBodega, , , vbTextCompare)
        xTipoBod = VELTEVIK_LlaveActual
        ' Zero means no row to restore in the first search.
        KeyBuscar = 0

        Inicia_campos()
        Inicia_Usuario()

        ' These dates overwrite the defaults Inicia_campos just set (01/01/2000 and
        ' VELTEVIK_Fecha), so this step must come after it; assigning Text parses the string into
        ' the picker.
        Dim D As String = Fechas_Retornar_Desde()
        DTPDesde.Text = D.ToString
        Dim H As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = H.ToString

        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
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

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' The double-click follows the mode the form was opened in.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If

    End Sub

    Private Sub Nuevo()

        ' Only the global VELTEVIK_Obra is checked; text typed into the TxtObra filter does not
        ' count.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            Dim Entidad As New FormEBodSalida
            VELTEVIK_AccionActual = "Nuevo"
            ' Key 0 opens the entry form for a new record. VELTEVIK_LlaveActual2 carries the movement
            ' type.
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = xTipoBod
            ' KeyBuscar is left as it was, so the refresh on Activated reselects the last edited
            ' row if it is still listed.
            Entidad.ShowDialog()
        End If

    End Sub

    Private Sub Editar(ByVal Param As String)

        Dim Entidad As New FormEBodSalida

        ' Needs a current cell that is selected; with FullRowSelect and MultiSelect off, this
        ' means one chosen row. Any Param other than the two handled values does nothing.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Stored so that the search run by Activated after the dialog puts the cursor
                    ' back on this row.
                    KeyBuscar = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = xTipoBod
                    Entidad.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' In select mode the chosen id is handed back through VELTEVIK_varnum1 and the form
                    ' closes.
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If

    End Sub


    Private Sub Buscar()

        ' The connection opened here is closed after the fill whether or not the fill fails.
        Abre_Coneccion(False)
        Dim sSQL As String = ""

        ' Values bind by name to the @ variables, but those variables reach the procedure by
        ' position, so this list must follow the procedure's parameter order.
        sSQL = "exec TORVEREX_bodsalidacabeza_buscar1 @Cliente,@Empresa,@TipoBod"
        sSQL = sSQL & ",@Obra,@Desde,@Hasta,@NroBodObra,@Digita,@Recibe,@Estado,@EstadoAprobado,@Notas"

        Dim D As New SqlClient.SqlDataAdapter(sSQL, Conn)
        With D.SelectCommand.Parameters
            .AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            .AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            .AddWithValue("@TipoBod", xTipoBod & "")
            .AddWithValue("@Obra", IIf(TxtObra.Text <> "", TxtObra.Text, ""))
            ' CStr formats the date by the current culture, so the server receives text in that
            ' format.
            .AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
            .AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
            ' Val reads leading digits, so "12a" sends 12, and text with no leading digits sends
            ' 0, the value Inicia_campos starts with.
            .AddWithValue("@NroBodObra", IIf(Val(TxtNroBodObra.Text) <> 0, Val(TxtNroBodObra.Text), 0))
            .AddWithValue("@Digita", IIf(TxtDigita.Text <> "", TxtDigita.Text, ""))
            .AddWithValue("@Recibe", IIf(TxtRecibe.Text <> "", TxtRecibe.Text, ""))
            .AddWithValue("@Estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
            .AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
            .AddWithValue("@Notas", IIf(TxtNotas.Text <> "", TxtNotas.Text, ""))
        End With
        Dim Bs As New BindingSource
        Dim Dt As New DataTable
        Try
            ' On failure the table stays empty, so the grid is cleared rather than left showing
            ' stale rows.
            D.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            ErrorGenerico(ex)
        End Try
        Cierra_Coneccion()

        ' The grid is first bound to the table itself; when a row must be restored it is rebound
        ' to the BindingSource so that Position sets the current row.
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when the id is not in the new results, for example when the filters
            ' exclude it; the grid is scrolled only when the row is found.
            Dim indice As Integer = Bs.Find("IdBCabeza", KeyBuscar)
            Bs.Position = indice
            DGVBuscar.DataSource = Bs
            If Not (indice < 0) Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = indice
            End If
        End If


        ' Inicia_campos turns Edit off until a search has run.
        ButtonEditar.Enabled = True

    End Sub

    Private Sub Imprimir()

        Dim Rp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim F As New FormInformes

        ' The report gets the same filter values as Buscar and is pointed at the configured server
        ' and database before being shown modally.
        Rp.Load(VELTEVIK_RutaInformes & "\Lis_BodSalida.rpt")
        Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim ReporteTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim Connection_Info As New CrystalDecisions.Shared.ConnectionInfo
        Dim Table_Logoninfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Every table in the report gets the configured logon, and its Location is set to
        ' database.dbo.table so it reads from the configured database.
        For Each ReporteTable In Rp.Database.Tables
            With Connection_Info
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
                Table_Logoninfo = ReporteTable.LogOnInfo
                Table_Logoninfo.ConnectionInfo = Connection_Info
                ReporteTable.ApplyLogOnInfo(Table_Logoninfo)
                ReporteTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ReporteTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & ReporteTable.Name
            End With
        Next

        Rp.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Rp.SetParameterValue("@empresa", VELTEVIK_Empresa)
        Rp.SetParameterValue("@TipoBod", xTipoBod)
        Rp.SetParameterValue("@Obra", TxtObra.Text)
        Rp.SetParameterValue("@desde", CStr(DTPDesde.Value))
        Rp.SetParameterValue("@hasta", CStr(DTPHasta.Value))
        Rp.SetParameterValue("@NroBodObra", Val(TxtNroBodObra.Text))
        Rp.SetParameterValue("@Digita", TxtDigita.Text)
        Rp.SetParameterValue("@Recibe", TxtRecibe.Text)
        Rp.SetParameterValue("@Estado", ComboEstado.Text)
        Rp.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        Rp.SetParameterValue("@Notas", TxtNotas.Text)

        F.CrystalReportViewer1.ReportSource = Rp
        F.ShowDialog()
        ' The document is released only after the modal viewer returns, since the viewer uses it
        ' while it is open.
        Rp.Close()
        Rp.Dispose()

    End Sub

    ''' <summary>
    ''' Resets every filter to its default and sets up the grid; it reads xTipoBod and
    ''' MOD_AccionActual, so Load must set them first.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtNotas.Text = ""
        TxtRecibe.Text = ""
        TxtDigita.Text = ""
        TxtObra.Text = VELTEVIK_Obra
        ComboEstadoAprobado.Text = ""
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha

        'Numero campo
        TxtNroBodObra.Text = 0

        'Combo Estado
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ' Types at indexes 8 and 10 start filtered on the second state; every other type starts on
        ' the first.
        If xTipoBod = aTipoBod(8) Or xTipoBod = aTipoBod(10) Then
            ComboEstado.Text = aEstadoDoc(1)
        Else
            ComboEstado.Text = aEstadoDoc(0)
        End If

        'Combo Estado Aprobado
        ComboEstadoAprobado.Items.Clear()
        ' The blank first entry, selected below, sends an empty approval filter by default.
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0

        'Boton Editar
        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' This runs before the first Buscar binds data, so it relabels only an "Obra" column
        ' already in the grid at load.
        For Each COL As DataGridViewColumn In Me.DGVBuscar.Columns
            If COL.Name = "Obra" Then
                COL.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next

    End Sub

    ''' <summary>
    ''' Maps each type index to a rights code checked at level 2; indexes 3, 4 and 11 share F5, 5
    ''' and 6 share F4, and 7 and 8 share F6. A failed check only disables New, and a type matching
    ''' no index leaves New unchanged.
    ''' </summary>
    Private Sub Inicia_Usuario()

        If xTipoBod = aTipoBod(0) Then
            If Not Valida_Usuario("F1", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(1) Then
            If Not Valida_Usuario("F2", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(2) Then
            If Not Valida_Usuario("F3", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(3) Then
            If Not Valida_Usuario("F5", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(4) Then
            If Not Valida_Usuario("F5", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(5) Then
            If Not Valida_Usuario("F4", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(6) Then
            If Not Valida_Usuario("F4", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(7) Then
            If Not Valida_Usuario("F6", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(8) Then
            If Not Valida_Usuario("F6", 2) Then
                ButtonNuevo.Enabled = False
            End If
        ElseIf xTipoBod = aTipoBod(9) Then
            If Not Valida_Usuario("F7", 2) Then
                ButtonNuevo.Enabled = False
            End If

            '2015.04.23
        ElseIf xTipoBod = aTipoBod(10) Then
            If Not Valida_Usuario("F8", 2) Then
                ButtonNuevo.Enabled = False
            End If


            '2015.12.09
        ElseIf xTipoBod = aTipoBod(11) Then
            If Not Valida_Usuario("F5", 2) Then
                ButtonNuevo.Enabled = False
            End If

        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim F As New FormAAyuda
        ' This overwrites VELTEVIK_LlaveActual, which is why the movement type is kept in xTipoBod.
        VELTEVIK_LlaveActual = "FormBBodSalida"
        ' Shown without a modal wait, so the search form stays usable while help is open.
        F.Show()

    End Sub

End Class
