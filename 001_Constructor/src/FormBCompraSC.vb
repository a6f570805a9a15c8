' Lists records from the TORVEREX_CompSCCabeza_buscar stored procedure, filtered by the form's
' criteria, and lets the user create one, edit one, print the same list through a Crystal report,
' or pick a row's id and return it. Data and settings pass through module-level VELTEVIK_*
' globals: Nuevo and Editar write the action and key before opening FormECompraSC modally, and the
' selection mode returns its id in VELTEVIK_varnum1. Buscar runs on Load and again on every
' Activated, so closing the edit dialog reloads the grid. KeyBuscar carries the last edited id
' into that reload so the same row becomes current again. Option Compare Text makes string
' comparisons here ignore case, so "seleccionar" also matches "Seleccionar".
Option Compare Text

Public Class FormBCompraSC

    ''' <summary>
    ''' Action mode captured once at load; only "Seleccionar" changes behaviour: it shows
    ''' ButtonSeleccionar and makes a double-click pick a row instead of editing it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the row last opened by Editar; zero means Buscar does not try to reposition after
    ''' reloading.
    ''' </summary>
    Public KeyBuscar As Long


    ''' <summary>
    ''' Activated also fires when the modal edit dialog closes, so the grid is requeried with any
    ''' saved changes; on first display it runs the search again after Load's call.
    ''' </summary>
    Private Sub FormBCompraSC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Buscar()
    End Sub
    Private Sub FormBCompraSC_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraSC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Copied before anything else because Nuevo and Editar overwrite VELTEVIK_AccionActual, and
        ' Inicia_campos reads this copy to show ButtonSeleccionar.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Reset so the first search shows the results without seeking a row.
        KeyBuscar = 0

        Inicia_campos()
        Inicia_Usuario()

        ' These overwrite the 01/01/2000 and VELTEVIK_Fecha defaults that Inicia_campos put on the
        ' pickers, so the initial range comes from these helpers.
        Dim vDesde As String = Fechas_Retornar_Desde()
        DTPDesde.Text = vDesde.ToString()

        Dim vHasta As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = vHasta.ToString()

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
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If


        Dim oForm As New FormECompraSC

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0

        oForm.ShowDialog()
    End Sub
    Private Sub Editar(ByVal Param As String)

        Dim oForm As New FormECompraSC

        ' Both guards must pass; with FullRowSelect a clicked cell is selected along with its row.
        ' With no current cell, nothing happens and no message is shown.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' Reads the id from the IdSCotCabeza column of the current row, so the
                    ' procedure's result must include that column.
                    VELTEVIK_LlaveActual = DGVBuscar("IdSCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value

                    ' Kept so the Buscar triggered by Activated after the dialog closes makes this
                    ' row current and scrolls to it.
                    KeyBuscar = DGVBuscar("IdSCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value

                    oForm.ShowDialog()

                ElseIf Param = "Seleccionar" Then
                    ' The picked id goes back to the caller through VELTEVIK_varnum1; nothing is
                    ' returned when no row is selected.
                    VELTEVIK_varnum1 = DGVBuscar("IdSCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub
    Private Sub Buscar()

        Dim Adp As SqlClient.SqlDataAdapter
        Dim sSql As String

        Abre_Coneccion(False)

        ' The procedure gets its arguments by position in this exec text, so their order must
        ' match its parameter list; the AddWithValue calls below bind by name, so their own order
        ' does not matter.
        sSql = "exec TORVEREX_CompSCCabeza_buscar @Cliente,@Empresa,@Obra,@Desde,@Hasta,@Solicita,@EstadoSC,@EstadoAprobado,@Descripcion"

        Adp = New SqlClient.SqlDataAdapter(sSql, Conn)
        ' If(x, "") turns a Nothing global into an empty string before it is bound.
        Adp.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Adp.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Adp.SelectCommand.Parameters.AddWithValue("@Obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        ' Dates go through CStr, so they are sent as text formatted by the current culture rather
        ' than as date parameters.
        Adp.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        Adp.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        Adp.SelectCommand.Parameters.AddWithValue("@Solicita", IIf(TxtSolicita.Text <> "", TxtSolicita.Text, ""))
        Adp.SelectCommand.Parameters.AddWithValue("@EstadoSC", IIf(ComboEstadoSC.Text <> "", ComboEstadoSC.Text, ""))
        Adp.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        Adp.SelectCommand.Parameters.AddWithValue("@Descripcion", IIf(TxtDescripcion.Text <> "", TxtDescripcion.Text, ""))

        Dim Bs = New BindingSource()

        Dim D1 As New DataTable

        Try
            ' On failure the error is shown and the empty D1 is still bound, leaving the grid
            ' blank; the connection is closed either way.
            Adp.Fill(D1)
            Bs.DataSource = D1
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Cierra_Coneccion()


        ' Bound to the table first; the BindingSource replaces it below only when a row must be
        ' found, so that Position drives the current row.
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 AndAlso Bs.DataSource IsNot Nothing Then
            ' Find returns the row index, or -1 when the id is not among the results. Example:
            ' KeyBuscar 57 on row 3 gives index 3, and row 3 is scrolled to the top.
            Dim index As Integer = Bs.Find("IdSCotCabeza", KeyBuscar)
            Bs.Position = index
            DGVBuscar.DataSource = Bs
            If index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = index
            End If
        End If

        ' Editing is enabled after any search, even one that returns no rows.
        ButtonEditar.Enabled = True

    End Sub
    Private Sub Imprimir()

        Dim oCrReporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim oForm As New FormInformes


        oCrReporte.Load(VELTEVIK_RutaInformes + "\Lis_SCotizacion.rpt")
        oCrReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)


        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim oCrConnInf As New CrystalDecisions.Shared.ConnectionInfo
        Dim logOnInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Repoints each report table's logon and Location to the configured server and database,
        ' so the report reads from there and not from the connection saved in the .rpt file.
        For Each Tabla In oCrReporte.Database.Tables
            oCrConnInf.ServerName = VELTEVIK_Conn_ftp
            oCrConnInf.DatabaseName = VELTEVIK_Conn_bdatos
            oCrConnInf.UserID = VELTEVIK_Conn_usuario
            oCrConnInf.Password = VELTEVIK_Conn_clave

            logOnInfo = Tabla.LogOnInfo
            logOnInfo.ConnectionInfo = oCrConnInf


            Tabla.ApplyLogOnInfo(logOnInfo)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos + ".dbo." + Tabla.Name
        Next Tabla

        ' Parameters mirror Buscar's filters so the printout matches the grid, except that the
        ' dates are passed here as picker values rather than text.
        oCrReporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        oCrReporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        oCrReporte.SetParameterValue("@Desde", Me.DTPDesde.Value)
        oCrReporte.SetParameterValue("@Hasta", Me.DTPHasta.Value)
        oCrReporte.SetParameterValue("@Solicita", Me.TxtSolicita.Text)
        oCrReporte.SetParameterValue("@Obra", Me.ComboObra.Text)
        oCrReporte.SetParameterValue("@estadoSC", Me.ComboEstadoSC.Text)
        oCrReporte.SetParameterValue("@EstadoAprobado", Me.ComboEstadoAprobado.Text)
        oCrReporte.SetParameterValue("@Descripcion", Me.TxtDescripcion.Text)

        oForm.CrystalReportViewer1.ReportSource = oCrReporte

        oForm.ShowDialog()


    End Sub
    Private Sub Inicia_campos()

        TxtSolicita.Text = ""
        ComboObra.Text = ""
        ComboEstadoSC.Text = ""
        ComboEstadoAprobado.Text = ""
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha
        TxtDescripcion.Text = ""

        ComboEstadoSC.Items.Clear()
        ComboEstadoSC.Items.Add("")
        ComboEstadoSC.Items.Add(aEstadoDoc(0))
        ComboEstadoSC.Items.Add(aEstadoDoc(1))
        ComboEstadoSC.Items.Add(aEstadoDoc(2))
        ' Index 0 is the blank entry, so index 2 selects aEstadoDoc(1).
        ComboEstadoSC.SelectedIndex = 2

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ' Starts on the blank entry, which Buscar sends as an empty string.
        ComboEstadoAprobado.SelectedIndex = 0

        Llena_Obras()
        ' Set after binding, since assigning DataSource resets the text; ComboObra is disabled, so
        ' the search stays on VELTEVIK_Obra.
        ComboObra.Text = VELTEVIK_Obra

        ButtonEditar.Enabled = False

        ' Full-row single selection keeps CurrentCell.Selected true for the clicked row, as Editar
        ' requires.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False


        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' This runs before the first Buscar binds the grid, so it renames only an Obra column that
        ' already exists at this point.
        For Each col As DataGridViewColumn In DGVBuscar.Columns
            If col.Name = "Obra" Then
                col.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next

    End Sub
    Private Sub Inicia_Usuario()

        Dim valido As Boolean

        'nuevo
        valido = Valida_Usuario("D2", 2)
        ' Nuevo stays enabled unless Valida_Usuario rejects "D2" with level 2.
        If valido = False Then ButtonNuevo.Enabled = False


    End Sub
    Private Sub Llena_Obras()

        Dim Adp As SqlClient.SqlDataAdapter
        Dim Ds As System.Data.DataSet
        Dim sSql As String

        Const NameTable = "obras"

        Ds = New DataSet

        ' Only Cliente and Empresa are parameters; the other three arguments are fixed literals.
        sSql = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'"

        Abre_Coneccion(False)

        Adp = New SqlClient.SqlDataAdapter(sSql, Conn)
        Adp.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Adp.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Try
            Adp.Fill(Ds, NameTable)

            ' The Obra column serves as both display text and value, so ComboObra.Text is the name
            ' Buscar and Imprimir send.
            Me.ComboObra.DataSource = Ds.Tables(NameTable)
            Me.ComboObra.DisplayMember = "Obra"
            Me.ComboObra.ValueMember = "Obra"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim oForm As New FormAAyuda
        ' VELTEVIK_LlaveActual is shared with Nuevo and Editar; here it carries the form name for the
        ' help screen.
        VELTEVIK_LlaveActual = "FormBCompraSC"
        ' Shown non-modally, so the search form stays usable while help is open.
        oForm.Show()
    End Sub

End Class
