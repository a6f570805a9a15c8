' Searches advance documents with a stored procedure, filtered by job, date range, supplier name,
' responsible person, type and three state combos, and shows the rows in a grid. Load saves the
' calling mode, resets the filters and applies the caller's key as the name filter, then searches.
' Activated searches again, so the grid refreshes after the modal edit dialog closes. Editar
' either opens the edit form on the selected row, remembered in KeyBuscar so Buscar can scroll
' back to it, or in Seleccionar mode hands the row to the caller through globals and closes.
' Option Compare Text makes string tests such as the mode checks case-insensitive.
Option Compare Text

Public Class FormBDocAnticipo

    ''' <summary>
    ''' Mode captured at load; it decides whether the select button shows and what a double-click
    ''' does.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdAnticipo of the last row opened for editing; 0 means Buscar does not reposition the grid.
    ''' </summary>
    Public KeyBuscar As Int64

    ''' <summary>
    ''' Also fires on first show, right after Load has already searched, and whenever focus returns
    ''' from the edit or report dialogs.
    ''' </summary>
    Private Sub FormBDocAnticipo_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Buscar()
    End Sub
    Private Sub FormBDocAnticipo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBDocAnticipo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Kept in a form field because Nuevo and Editar overwrite the global VELTEVIK_AccionActual
        ' before they open the edit form.
        MOD_AccionActual = VELTEVIK_AccionActual

        ' Reset so the first search does not try to reposition on a stale id.
        KeyBuscar = 0

        Inicia_campos()

        Inicia_Usuario()

        ' Must come after Inicia_campos, which clears this box; the key the caller left in
        ' VELTEVIK_LlaveActual becomes the initial supplier filter.
        TxtNombre.Text = VELTEVIK_LlaveActual

        ' These dates replace the defaults that Inicia_campos set, 01/01/2000 and VELTEVIK_Fecha.
        Dim Fec_Desde = Fechas_Retornar_Desde()
        DTPDesde.Text = Fec_Desde.ToString

        Dim Fec_Hasta = Fechas_Retornar_Hasta()
        DTPHasta.Text = Fec_Hasta.ToString

        '/ busca los datos
        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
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
    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    ''' <summary>
    ''' A double-click follows the form's mode, so in selection mode it returns the row instead of
    ''' opening it.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Sets the globals before the modal dialog opens; KeyBuscar is left as it was, so the refresh
    ''' that follows keeps the previous positioning.
    ''' </summary>
    Private Sub Nuevo()

        ' A new advance needs a job in VELTEVIK_Obra.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        Dim Formid As New FormEDocAnticipo

        VELTEVIK_AccionActual = "Nuevo"
        ' A key of 0 goes with "Nuevo" so no existing document is tied to the dialog.
        VELTEVIK_LlaveActual = 0

        Formid.ShowDialog()

    End Sub
    Private Sub Editar(Param As String)

        Dim Formid As New FormEDocAnticipo

        ' CurrentCell is Nothing when the grid is empty, and then nothing happens; with full-row
        ' selection the current cell is selected only while its row is.
        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdAnticipo", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Remembered so the Buscar run by Activated after the dialog closes can find
                    ' this row and scroll to it.
                    KeyBuscar = DGVBuscar.Item("IdAnticipo", DGVBuscar.CurrentCell.RowIndex).Value
                    Formid.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' Selection mode passes amount, id and both dates through globals for the
                    ' caller to read once this form closes.
                    VELTEVIK_varnum1 = DGVBuscar.Item("MontoAnticipo", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar.Item("IdAnticipo", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr1 = DGVBuscar.Item("Fecha", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar.Item("FechaPago", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every filter is sent as text, and an empty string is sent for each blank box or combo.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim sSQL As String = "exec TORVEREX_docanticipo_buscar @cliente,@empresa,@obra,@desde,@hasta,@anticipo,@referencia,@nombre,@responsable,@tipo,@estado,@aprobado,@pagado"

        Dim da As New System.Data.SqlClient.SqlDataAdapter(sSQL, Conn)

        ' If(x, "") turns a Nothing global into an empty string before it becomes a parameter
        ' value.
        da.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))

        ' ComboObra is disabled, so this filter is always the job that Inicia_campos copied from
        ' VELTEVIK_Obra.
        da.SelectCommand.Parameters.AddWithValue("@obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))

        ' CStr on the picker dates formats them with the current culture, so the date text sent
        ' depends on regional settings.
        da.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))

        da.SelectCommand.Parameters.AddWithValue("@anticipo", IIf(txtNAnticipo.Text <> "", txtNAnticipo.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@referencia", IIf(txtNReferencia.Text <> "", txtNReferencia.Text, ""))

        da.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@responsable", IIf(TxtResponsable.Text <> "", TxtResponsable.Text, ""))

        da.SelectCommand.Parameters.AddWithValue("@tipo", IIf(ComboTipo.Text <> "", ComboTipo.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@aprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@pagado", IIf(ComboPagado.Text <> "", ComboPagado.Text, ""))

        Dim bs As New BindingSource()
        Dim dt As New DataTable

        Try
            ' On failure the error is only shown, and the grid is bound to the empty table.
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Reached whether or not Fill failed, because the exception is caught above.
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then

            ' Find returns -1 when the remembered id is not among the results, for instance when
            ' the filters exclude it.
            Dim Pos = bs.Find("IdAnticipo", KeyBuscar)
            bs.Position = Pos
            ' Binding to the BindingSource rather than its table lets the position set on it drive
            ' the grid's current row.
            DGVBuscar.DataSource = bs
            ' Scrolling only on a found row avoids passing -1 as a row index.
            If Pos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If

        End If

        ' Inicia_campos disables editing; it becomes available once a search has run.
        ButtonEditar.Enabled = True

    End Sub
    Private Sub Imprimir()

        ' Loads the report file from the configured folder, gives every report table the same
        ' logon and points each table at database.dbo.table, so the report reads from the
        ' configured database.
        Dim Cryrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Forminformes As New FormInformes

        Cryrpt.Load(VELTEVIK_RutaInformes & "\Lis_DocAnticipo.rpt")
        Cryrpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim crtable As CrystalDecisions.CrystalReports.Engine.Table
        Dim crTableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

        For Each crtable In Cryrpt.Database.Tables
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave
            crTableLogoninfo = crtable.LogOnInfo
            crTableLogoninfo.ConnectionInfo = crConnectionInfo
            crtable.ApplyLogOnInfo(crTableLogoninfo)
            crtable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            crtable.Location = VELTEVIK_Conn_bdatos + ".dbo." + crtable.Name
        Next

        ' The same filters as Buscar, except the dates go as Date values and the globals go as
        ' they are, without the Nothing-to-empty conversion.
        Cryrpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Cryrpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        Cryrpt.SetParameterValue("@Obra", ComboObra.Text)
        Cryrpt.SetParameterValue("@Desde", DTPDesde.Value)
        Cryrpt.SetParameterValue("@Hasta", DTPHasta.Value)
        Cryrpt.SetParameterValue("@anticipo", txtNAnticipo.Text)
        Cryrpt.SetParameterValue("@nroRef", txtNReferencia.Text)
        Cryrpt.SetParameterValue("@Solicita", TxtResponsable.Text)
        Cryrpt.SetParameterValue("@Proveedor", TxtNombre.Text)
        Cryrpt.SetParameterValue("@Tipo", ComboTipo.Text)
        Cryrpt.SetParameterValue("@Pagado", ComboPagado.Text)
        Cryrpt.SetParameterValue("@estado", ComboEstado.Text)
        Cryrpt.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)

        Forminformes.CrystalReportViewer1.ReportSource = Cryrpt
        Forminformes.ShowDialog()

        ' ShowDialog blocks, so the report is closed and disposed only after the viewer is closed.
        Cryrpt.Close()
        Cryrpt.Dispose()

    End Sub

    ''' <summary>
    ''' Fills every filter combo with a blank first entry, so that index 0 means no filter.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtNombre.Text = ""
        TxtResponsable.Text = ""

        ComboObra.Text = ""

        ComboTipo.Text = ""
        ComboPagado.Text = ""
        ComboEstado.Text = ""
        ComboEstadoAprobado.Text = ""

        ' The text is converted to a Date under the current culture; Load replaces both dates
        ' afterwards.
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha

        '/ estado del documento
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ' Index 2 selects aEstadoDoc(1), since index 0 is the blank entry, so the state filter
        ' starts on that value.
        ComboEstado.SelectedIndex = 2

        '/ estado aprobado
        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0

        '/ tipo de anticipo
        ComboTipo.Items.Clear()
        ComboTipo.Items.Add("")
        ComboTipo.Items.Add(aTipoDocAnticipo(0))
        ComboTipo.Items.Add(aTipoDocAnticipo(1))
        ComboTipo.SelectedIndex = 0

        '/ estado pagado
        ComboPagado.Items.Clear()
        ComboPagado.Items.Add("")
        ComboPagado.Items.Add("Si")
        ComboPagado.Items.Add("No")
        ComboPagado.SelectedIndex = 0

        '/ Obras
        Llena_Obras()
        ' Set after the combo is bound so that the global job becomes the shown entry.
        ComboObra.Text = VELTEVIK_Obra

        ButtonEditar.Enabled = False

        '/ inicia seleccionador
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ' Reads MOD_AccionActual, so this must run after Load has stored the mode.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        ' The job label and column header use the term held in VELTEVIK_NombreCR.
        LabelObra.Text = VELTEVIK_NombreCR.Trim

        For Each columna As DataGridViewColumn In DGVBuscar.Columns
            If columna.Name = "Obra" Then
                columna.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next

    End Sub
    Private Sub Inicia_Usuario()

        ' A failed check disables only the creation of new advances; editing and selecting stay
        ' available.
        If Not Valida_Usuario("F26", 2) Then
            ButtonNuevo.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Binds the job combo to the returned table, using the Obra column both as display and value.
    ''' </summary>
    Private Sub Llena_Obras()

        '/ llena combos
        Dim da As SqlClient.SqlDataAdapter
        Dim sSQL As String
        Dim ds As New DataSet()

        '/ llena obras
        sSQL = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"

        Abre_Coneccion(False)

        da = New SqlClient.SqlDataAdapter(sSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        da.Fill(ds, "obras")
        ComboObra.DataSource = ds.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"

        Cierra_Coneccion()

    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim ImpForm As New FormAAyuda
        ' The help form gets this form's name through the shared key global, overwriting any key
        ' held there, and opens without blocking.
        VELTEVIK_LlaveActual = "FormBDocAnticipo"
        ImpForm.Show()
    End Sub

End Class
