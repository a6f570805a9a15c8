' Lists purchase documents filtered by the controls on this form, and opens them for creation,
' editing or selection. On load it copies the shared VELTEVIK_ values into its own fields.
' Inicia_campos then fills the filter combos from them, and Buscar runs a stored procedure whose
' results are bound to DGVBuscar1. Editar, Nuevo and the help button pass data to the next form
' through the same shared VELTEVIK_ variables before opening it. Imprimir feeds the same filters
' to a Crystal report. Option Compare Text makes every string comparison here ignore case, so
' "seleccionar" matches "Seleccionar".
Option Compare Text

Public Class FormBCompraDoc

    ''' <summary>
    ''' Mode taken from VELTEVIK_AccionActual at load: "SinEditar" hides the new and edit buttons,
    ''' and "Seleccionar" shows the select button and makes a double-click pick a row instead of
    ''' editing it.
    ''' </summary>
    Public MOD_AccionActual As String 'Pregunta
    ''' <summary>
    ''' IdCabeza of the last row opened for editing; when it is nonzero, Buscar moves the grid back
    ''' to that row, and 0 means no row to restore.
    ''' </summary>
    Public KeyBuscar As Long
    Public widper As Long
    Public xtipodoc As String
    Public xestadodoc As String
    ''' <summary>
    ''' Read only in Load, where the value "RecepcionDTE" unlocks the project combo and clears it.
    ''' </summary>
    Public xdesde As String
    Private objTipoDoc As TipoDoc
    Private DTparDoc As New DataTable

    Private Sub FormBCompraDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared values must be copied before Inicia_campos, because it reads
        ' MOD_AccionActual, xtipodoc and xestadodoc.
        MOD_AccionActual = VELTEVIK_AccionActual 'inicio de la busqueda
        widper = VELTEVIK_LlaveActual2
        xtipodoc = VELTEVIK_LlaveActual3
        xestadodoc = VELTEVIK_LlaveActual4
        KeyBuscar = 0
        Inicia_campos()
        ' Inicia_campos forces the state to aEstadoDoc(1) in Seleccionar mode, so this puts
        ' aEstadoDoc(0) back when the caller asked for that state.
        If xestadodoc = aEstadoDoc(0) Then 'Si es una busqueda de Integrar Oc
            ComboEstadoDoc1.Text = aEstadoDoc(0)
        End If
        ' Clearing the combo after Inicia_campos has set it to VELTEVIK_Obra means the first
        ' Buscar sends an empty @obra.
        If xdesde = "RecepcionDTE" Then
            ComboObra1.Enabled = True
            ComboObra1.Text = ""
        End If
        Inicia_Usuario() ' Nuevos permisos
        ' These dates replace the fixed 2000 to 2025 range set in Inicia_campos; the picker parses
        ' the returned strings.
        Dim fdesde As String = Fechas_Retornar_Desde()
        Me.DTPDesde1.Text = fdesde.ToString
        Dim xhasta As String = Fechas_Retornar_Hasta()
        Me.DTPHasta1.Text = xhasta.ToString

        ' The first search runs with every filter already in place, so the grid opens filled.
        Buscar()
        Chequea_Existencia_Cuentas()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar1.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar1.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo1.Click
        Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click
        Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar1.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar1.DoubleClick
        ' Any mode other than Seleccionar, including SinEditar, opens the row in the editor.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else : Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()
        ' A new document needs a project chosen in the shared VELTEVIK_Obra; without one the
        ' method stops before opening any form.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        ' Chile uses FormECompraDoc and every other country uses FormECompraDocM; both get the
        ' action "Nuevo" with key 0 through the shared variables.
        If VELTEVIK_Pais = "Chile" Then
            Dim obj As New FormECompraDoc
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            obj.ShowDialog()
        Else
            Dim obj As New FormECompraDocM
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            obj.ShowDialog()
        End If
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' Both branches do the same work and differ only in the editor form they create, which is
        ' shown only in Editar mode.
        If VELTEVIK_Pais = "Chile" Then
            Dim obj As New FormECompraDoc
            ' Nothing happens unless a grid cell is current and selected; Buscar at the end still
            ' runs either way.
            If Not IsNothing(DGVBuscar1.CurrentCell) Then
                If DGVBuscar1.CurrentCell.Selected Then
                    If Param = "Editar" Then
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar1.Item("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value
                        ' Kept so that the Buscar after the modal editor closes can find and
                        ' scroll back to the same document.
                        KeyBuscar = DGVBuscar1.Item("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value
                        obj.ShowDialog()
                    ElseIf Param = "Seleccionar" Then
                        VELTEVIK_varnum1 = DGVBuscar1.Item("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value
                        ' Amount still unpaid on the chosen document, for example Suma 1000 minus
                        ' Pagado 400 gives 600.
                        VELTEVIK_varnum2 = DGVBuscar1.Item("Suma", DGVBuscar1.CurrentCell.RowIndex).Value - DGVBuscar1.Item("Pagado", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum3 = DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum4 = DGVBuscar1.Item("Total", DGVBuscar1.CurrentCell.RowIndex).Value
                        Me.Close() 'Se cierra luego de seleccionar
                    End If
                End If
            End If
        Else
            Dim obj As New FormECompraDocM
            If Not IsNothing(DGVBuscar1.CurrentCell) Then
                If DGVBuscar1.CurrentCell.Selected Then
                    If Param = "Editar" Then
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar1.Item("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value
                        KeyBuscar = DGVBuscar1.Item("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value
                        obj.ShowDialog()
                    ElseIf Param = "Seleccionar" Then
                        VELTEVIK_varnum1 = DGVBuscar1.Item("IdCabeza", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum2 = DGVBuscar1.Item("Suma", DGVBuscar1.CurrentCell.RowIndex).Value - DGVBuscar1.Item("Pagado", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum3 = DGVBuscar1.Item("NroDoc", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_varnum4 = DGVBuscar1.Item("Total", DGVBuscar1.CurrentCell.RowIndex).Value
                        Me.Close() 'Se cierra luego de seleccionar
                    End If
                End If
            End If
        End If
        ' Reruns the search so edits made in the modal form show up, and the edited row is
        ' reselected through KeyBuscar.
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim sqlb As String
        sqlb = "exec TORVEREX_CompDocCabeza_buscar @cliente,@empresa,@nrodoc,@obra,@desde,@hasta,@solicita,@nombre,@estadodoc,@estadoaprobado,@descripcion,@tipodoc,@idper,@saldo"

        Dim adaptador As New SqlClient.SqlDataAdapter(sqlb, Conn)
        With adaptador.SelectCommand.Parameters
            .AddWithValue("@cliente", VELTEVIK_Cliente & "")
            .AddWithValue("@empresa", VELTEVIK_Empresa & "")
            ' A non-numeric document number becomes 0: "345" is sent as 345, but "12a" is sent as
            ' 0.
            .AddWithValue("@nrodoc", IIf(IsNumeric(TxtNroDoc1.Text), Val(TxtNroDoc1.Text), 0))
            .AddWithValue("@obra", IIf(ComboObra1.Text <> "", ComboObra1.Text, ""))
            .AddWithValue("@desde", IIf(CStr(DTPDesde1.Value) <> "", CStr(DTPDesde1.Value), ""))
            .AddWithValue("@hasta", IIf(CStr(DTPHasta1.Value) <> "", CStr(DTPHasta1.Value), ""))
            .AddWithValue("@solicita", IIf(TxtSolicita1.Text <> "", TxtSolicita1.Text, ""))
            .AddWithValue("@nombre", IIf(TxtNombre1.Text <> "", TxtNombre1.Text, ""))
            .AddWithValue("@estadodoc", IIf(ComboEstadoDoc1.Text <> "", ComboEstadoDoc1.Text, ""))
            .AddWithValue("@estadoaprobado", IIf(ComboEstadoAprobado1.Text <> "", ComboEstadoAprobado1.Text, ""))
            .AddWithValue("@descripcion", IIf(TxtDescripcion1.Text <> "", TxtDescripcion1.Text, ""))
            .AddWithValue("@tipodoc", IIf(ComboTipoDoc1.Text <> "", ComboTipoDoc1.Text, ""))
            .AddWithValue("@idper", IIf(widper <> 0, widper, 0))
            ' The checkbox is sent as the text "SI" or "NO", not as a bit.
            .AddWithValue("@saldo", IIf(chbSaldo.Checked, "SI", "NO"))
        End With
        Dim bsrc As New BindingSource
        Dim DTbuscar As New DataTable
        Try
            ' If Fill throws, the error is shown and bsrc keeps no data source, so the grid is
            ' unbound below.
            adaptador.Fill(DTbuscar)
            bsrc.DataSource = DTbuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()
        Me.DGVBuscar1.DataSource = bsrc.DataSource
        DGVBuscar1.Refresh()
        If KeyBuscar <> 0 Then
            ' Find returns -1 when the key is absent; the grid is then rebound to bsrc so its
            ' Position sets the current row, and it scrolls only when the row was found.
            Dim nfila As Integer = bsrc.Find("IdCabeza", KeyBuscar)
            bsrc.Position = nfila
            DGVBuscar1.DataSource = bsrc
            If nfila >= 0 Then
                DGVBuscar1.FirstDisplayedScrollingRowIndex = nfila
            End If
        End If
        ' Inicia_campos disables this button, so editing becomes possible only after a search has
        ' filled the grid.
        ButtonEditar1.Enabled = True ' aseguro que este activado

    End Sub


    Private Sub Imprimir()
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim cryrptFONDO As New FormInformes
        ' Peru uses its own report layout; any other country uses the default file from the same
        ' folder.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            cryRpt.Load(VELTEVIK_RutaInformes & "\Lis_DocCompra_PE.rpt")
        Else
            cryRpt.Load(VELTEVIK_RutaInformes & "\Lis_DocCompra.rpt")
        End If
        cryRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim tableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim connectionInfo As New CrystalDecisions.Shared.ConnectionInfo

        ' Each report table gets the configured server, database and credentials, and its Location
        ' is rewritten to database.dbo.table so the report reads from the current database.
        For Each table In cryRpt.Database.Tables
            connectionInfo.ServerName = VELTEVIK_Conn_ftp
            connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            connectionInfo.UserID = VELTEVIK_Conn_usuario
            connectionInfo.Password = VELTEVIK_Conn_clave
            tableLogonInfo = table.LogOnInfo
            tableLogonInfo.ConnectionInfo = connectionInfo
            table.ApplyLogOnInfo(tableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next table
        ' The parameters mirror the search filters, but the person id and balance flag are not
        ' passed; Val takes the leading digits of the document number.
        cryRpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        cryRpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        cryRpt.SetParameterValue("@TipoDoc", ComboTipoDoc1.Text)
        cryRpt.SetParameterValue("@NroDoc", Val(TxtNroDoc1.Text))
        cryRpt.SetParameterValue("@Desde", DTPDesde1.Value)
        cryRpt.SetParameterValue("@Hasta", DTPHasta1.Value)
        cryRpt.SetParameterValue("@Solicita", TxtSolicita1.Text)
        cryRpt.SetParameterValue("@Proveedor", TxtNombre1.Text)
        cryRpt.SetParameterValue("@estadoDoc", ComboEstadoDoc1.Text)
        cryRpt.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado1.Text)
        cryRpt.SetParameterValue("@Obra", ComboObra1.Text)
        cryRpt.SetParameterValue("@Descripcion", TxtDescripcion1.Text)
        cryrptFONDO.CrystalReportViewer1.ReportSource = cryRpt
        cryrptFONDO.ShowDialog()
    End Sub

    Private Sub Inicia_campos()
        Dim DT5 As New DataTable
        ' SinEditar mode makes the form view-only and shows the project column, since results may
        ' then span several projects.
        If MOD_AccionActual = "SinEditar" Then
            ButtonNuevo1.Visible = False
            ButtonEditar1.Visible = False
            DGVBuscar1.Columns.Item("Obra").Visible = True
        End If
        ' Starting at 0 makes Buscar send @nrodoc 0 until the user types a number.
        TxtNroDoc1.Text = 0
        TxtNombre1.Text = ""
        TxtSolicita1.Text = ""
        ComboObra1.Text = ""
        ComboEstadoDoc1.Text = xestadodoc
        ComboEstadoAprobado1.Text = ""
        TxtDescripcion1.Text = ""
        ' These placeholder dates are replaced in Load by Fechas_Retornar_Desde and
        ' Fechas_Retornar_Hasta.
        DTPDesde1.Value = "01/01/2000"
        DTPHasta1.Value = "01/01/2025"
        DT5 = TipoDoc_Buscar(VELTEVIK_Pais, "Compras")
        DTparDoc = ParamObtenerDocumentos()
        ' The blank first entry lets the user search without a document-type filter; items are
        ' added without clearing, so this relies on running once per form.
        ComboTipoDoc1.Items.Add("")
        For Each row As DataRow In DT5.Rows
            ComboTipoDoc1.Items.Add(row.Item("TipoDoc").ToString)
        Next
        If xtipodoc <> "" Then
            ComboTipoDoc1.Text = xtipodoc
        End If
        ComboEstadoDoc1.Items.Clear()
        ComboEstadoDoc1.Items.Add("")
        ComboEstadoDoc1.Items.Add(aEstadoDoc(0))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(1))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(2))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(3))
        If xestadodoc <> "" Then
            ComboEstadoDoc1.Text = xestadodoc
        End If
        ComboEstadoAprobado1.Items.Clear()
        ComboEstadoAprobado1.Items.Add("")
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado1.SelectedIndex = 0
        ' ComboObra1 is disabled in the designer, so the project filter stays fixed to VELTEVIK_Obra
        ' unless the form is opened from RecepcionDTE.
        Llena_Obras()
        ' Set after Llena_Obras has bound the combo, so the text selects the matching project row.
        ComboObra1.Text = VELTEVIK_Obra

        ButtonEditar1.Enabled = False ' Aseguro que no sea editado

        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar1.Visible = True
            ' Selection mode opens on the aEstadoDoc(1) state whatever the caller passed; Load may
            ' override this for aEstadoDoc(0).
            ComboEstadoDoc1.Text = aEstadoDoc(1)
        Else
            ButtonSeleccionar1.Visible = False
        End If
        LabelObra.Text = VELTEVIK_NombreCR.Trim

        For Each col As DataGridViewColumn In DGVBuscar1.Columns
            ' The project column header takes the configured label also used for LabelObra.
            If col.Name = "Obra" Then
                col.HeaderText = VELTEVIK_NombreCR.Trim()
            End If
        Next
    End Sub

    Private Sub BtnExportarExcel_Click(sender As Object, e As EventArgs) Handles btnExportarExcel.Click
        GridAExcel(DGVBuscar1)
    End Sub

    ' ****** Permisos de Usuario

    Private Sub Inicia_Usuario()
        ' Without the E3 level-2 permission the user can search and edit but cannot create
        ' documents.
        If Valida_Usuario("E3", 2) = False Then
            ButtonNuevo1.Enabled = False
        End If
    End Sub

    Private Sub Llena_Obras()
        Dim dtprov As New DataTable
        Abre_Coneccion(False)
        ' Only the client and company are bound; the other three procedure arguments are fixed
        ' literals.
        Dim sql As String = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"
        Dim adapt As New SqlClient.SqlDataAdapter(sql, Conn)
        adapt.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        adapt.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        adapt.Fill(dtprov)
        ' A blank row is inserted at index 0 so the combo can show no project, which Buscar sends
        ' as an empty @obra.
        Dim fila As DataRow = dtprov.NewRow()
        fila.Item("Obra") = ""
        dtprov.Rows.InsertAt(fila, 0)
        ComboObra1.DataSource = dtprov
        ComboObra1.DisplayMember = "Obra"
        ComboObra1.ValueMember = "Obra"
        Cierra_Coneccion()
    End Sub


    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim obj As New FormAAyuda
        ' The help form gets this form's name through the shared key variable, and it opens
        ' modeless so the search stays usable.
        VELTEVIK_LlaveActual = "FormBCompraDoc"
        obj.Show()
    End Sub

End Class
