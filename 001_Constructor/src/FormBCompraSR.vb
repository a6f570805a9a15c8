' Searches the SR purchase request headers, shows them in a grid, and lets the user create, edit,
' select or print them. On load it records the mode it was opened in, fills the filters, sets the
' dates and runs a first search. Each action then reloads the grid. Data moves through global
' VELTEVIK_ values: the edit form reads the action and key from them, and in selection mode the
' chosen id goes back to the caller the same way. Option Compare Text makes every string
' comparison here case-insensitive, so "seleccionar" matches "Seleccionar".
Option Compare Text

Public Class FormBCompraSR
    ''' <summary>
    ''' Mode the form was opened in; "Seleccionar" shows ButtonSeleccionar and makes a double-click
    ''' return the row instead of opening the editor.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the last edited header; when nonzero, Buscar moves the grid back onto that row after
    ''' reloading.
    ''' </summary>
    Public KeyBuscar As Long
    Private Sub FormBCompraSR_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormBCompraSR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormBCompraSR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim fecha_desde, fecha_hasta As String
        ' Captured here because Nuevo and Editar overwrite VELTEVIK_AccionActual before opening the
        ' edit form, so later checks must read this copy.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Zero means the first Buscar does not try to reposition the grid.
        KeyBuscar = 0

        Call Inicia_campos()
        Call Inicia_Usuario()

        ' Runs after Inicia_campos, so these dates replace the fixed defaults it set (2000-01-01
        ' and VELTEVIK_Fecha).
        fecha_desde = Fechas_Retornar_Desde()
        DTPDesde.Text = fecha_desde.ToString

        fecha_hasta = Fechas_Retornar_Hasta()
        DTPHasta.Text = fecha_hasta.ToString
        ' Searching last means the first grid load uses the filters, obra and dates set above.
        Call Buscar()

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Checks the global VELTEVIK_Obra, not the obra chosen in the combo, so an empty global
        ' blocks creation even when a filter obra is picked.
        If VELTEVIK_Obra <> "" Then
            Call Nuevo()
        Else
            MsgBox("Para crear solicitud debe seleccionar Obra.")
        End If
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Call Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Call Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' In selection mode a double-click returns the id and closes the form; in every other mode
        ' it opens the editor.
        If MOD_AccionActual = "Seleccionar" Then
            Call Editar("Seleccionar")
        Else
            Call Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' The edit form reads the action and key from the globals set here; key 0 marks a new header.
    ''' After the modal dialog closes, Buscar reloads the grid. KeyBuscar is left as it is, so the
    ''' grid returns to the last edited row, if there was one.
    ''' </summary>
    Private Sub Nuevo()
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            Dim Formulario As FormECompraSR
            Formulario = New FormECompraSR
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0  'ID
            Formulario.ShowDialog()
            Call Buscar()
        End If
    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim Formulario As FormECompraSR
        Formulario = New FormECompraSR

        ' The whole chain must pass: a current cell must exist and be selected. With full-row
        ' single selection this means a row is chosen. Otherwise, or for any Param other than the
        ' two handled, nothing happens.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdSCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Kept so the Buscar after the dialog scrolls back to this header.
                    KeyBuscar = DGVBuscar.Item("IdSCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    Formulario.ShowDialog()
                    Call Buscar()
                ElseIf Param = "Seleccionar" Then
                    ' The chosen id goes back to the caller through VELTEVIK_varnum1, and then the form
                    ' closes.
                    VELTEVIK_varnum1 = CDbl(DGVBuscar.Item("IdSCabeza", DGVBuscar.CurrentCell.RowIndex).Value)
                    Me.Close()
                End If
            End If
        End If

    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim String_Buscar_Sal As String
        String_Buscar_Sal = "exec TORVEREX_CompSRCabeza_buscar @Cliente,@Empresa,@Obra,@Desde,@Hasta,@Solicita,@EstadoSR,@EstadoAprobado,@Descripcion,@Numero"

        Dim da As New SqlClient.SqlDataAdapter(String_Buscar_Sal, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@Solicita", IIf(TxtSolicita.Text <> "", TxtSolicita.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@EstadoSR", IIf(ComboEstadoSR.Text <> "", ComboEstadoSR.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", IIf(TxtDescripcion.Text <> "", TxtDescripcion.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Numero", IIf(Val(TxtNumero.Text) <> 0, TxtNumero.Text, 0))
        Dim Bs As New BindingSource
        Dim Dt As New DataTable
        Try
            ' If Fill throws, the error is shown and Bs.DataSource stays Nothing, so the grid is
            ' cleared. The connection is still closed below.
            da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            Dim pos As Integer
            ' Find returns the row index of the matching id, or -1. For example, if id 57 is the
            ' fourth row, pos is 3 and the grid is bound to Bs so that row becomes current and
            ' scrolls into view.
            pos = Bs.Find("IdSCabeza", KeyBuscar)
            Bs.Position = pos
            DGVBuscar.DataSource = Bs
            If pos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If

        End If
        ' Enabled after every search, even one with no rows; Inicia_campos disables it until then.
        ButtonEditar.Enabled = True


    End Sub

    ''' <summary>
    ''' Loads the report file from VELTEVIK_RutaInformes and gives every report table the same
    ''' server, database and login. Each table is pointed at database.dbo.tablename. The report
    ''' parameters are taken from the current filters, so the print follows the screen except for
    ''' the number filter, which is not passed. The viewer is modal, and both viewer and report are
    ''' disposed once it closes.
    ''' </summary>
    Private Sub Imprimir()
        Dim MyReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim TableRep As CrystalDecisions.CrystalReports.Engine.Table
        Dim objConInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim repLogInfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim CrystalReportViewer As New FormInformes

        MyReport.Load(VELTEVIK_RutaInformes & "\Lis_SRecursos.rpt")
        MyReport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        For Each TableRep In MyReport.Database.Tables
            With objConInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            repLogInfo = TableRep.LogOnInfo
            repLogInfo.ConnectionInfo = objConInfo
            TableRep.ApplyLogOnInfo(repLogInfo)
            TableRep.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            TableRep.Location = VELTEVIK_Conn_bdatos & ".dbo." & TableRep.Name
        Next

        MyReport.SetParameterValue("@cliente", VELTEVIK_Cliente)
        MyReport.SetParameterValue("@empresa", VELTEVIK_Empresa)
        MyReport.SetParameterValue("@Desde", DTPDesde.Value)
        MyReport.SetParameterValue("@Hasta", DTPHasta.Value)
        MyReport.SetParameterValue("@Solicita", TxtSolicita.Text)
        MyReport.SetParameterValue("@Obra", ComboObra.Text)
        MyReport.SetParameterValue("@estadoSR", ComboEstadoSR.Text)
        MyReport.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        MyReport.SetParameterValue("@Descripcion", TxtDescripcion.Text)

        CrystalReportViewer.CrystalReportViewer1.ReportSource = MyReport
        CrystalReportViewer.ShowDialog()
        CrystalReportViewer.Dispose()
        MyReport.Close()
        MyReport.Dispose()
    End Sub

    Private Sub Inicia_campos()
        TxtNumero.Text = CStr(0)
        TxtSolicita.Text = ""
        ComboObra.Text = ""
        ComboEstadoSR.Text = ""
        ComboEstadoAprobado.Text = ""

        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha
        TxtDescripcion.Text = ""

        ' Items are cleared before adding, so calling this again does not duplicate entries.
        ComboEstadoSR.Items.Clear()
        ComboEstadoSR.Items.Add("")
        ComboEstadoSR.Items.Add(aEstadoDoc(0))
        ComboEstadoSR.Items.Add(aEstadoDoc(1))
        ComboEstadoSR.Items.Add(aEstadoDoc(2))
        ' Index 0 is the blank entry, so index 2 preselects aEstadoDoc(1) as the default state
        ' filter.
        ComboEstadoSR.SelectedIndex = 2

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ' The blank entry, so approval state is not filtered by default.
        ComboEstadoAprobado.SelectedIndex = 0

        ' The combo is bound here, so the obra set at the top is replaced by VELTEVIK_Obra after
        ' binding.
        Call Llena_Obras()
        ComboObra.Text = VELTEVIK_Obra

        ButtonEditar.Enabled = False
        ' Full-row, single selection is what lets Editar treat a selected current cell as one
        ' chosen row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        ' The project label and the Obra column header use the configured name VELTEVIK_NombreCR.
        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' Renames only the columns present at this point, before Buscar first binds data. Under
        ' Option Compare Text the name match ignores case.
        For Each col As DataGridViewColumn In DGVBuscar.Columns
            If col.Name = "Obra" Then col.HeaderText = VELTEVIK_NombreCR.Trim
        Next col

    End Sub

    Private Sub Inicia_Usuario()
        ' Only ButtonNuevo depends on this permission check; editing, selecting and printing stay
        ' available.
        If Valida_Usuario("D1", 2) = False Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub Llena_Obras()
        Dim strSelect As String
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        ' The last three procedure arguments are fixed literals; only client and company vary. The
        ' rows fill a table named "obras", whose Obra column serves as both display text and
        ' value.
        strSelect = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'"

        Call Abre_Coneccion(False)
        da = New System.Data.SqlClient.SqlDataAdapter(strSelect, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(ds, "obras")
        ComboObra.DataSource = ds.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Call Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Formulario As FormAAyuda
        Formulario = New FormAAyuda
        ' The help form gets the form's name through the same global key that holds record ids
        ' elsewhere. It opens without blocking, unlike the edit and report forms.
        VELTEVIK_LlaveActual = "FormBCompraSR"
        Formulario.Show()
    End Sub
End Class
