' Searches resources through stored procedures on the shared connection and shows the results in
' two grids, DGVBuscar for the general list and DGVBuscarS for stock or matrix rows. A row picked
' in DGVBuscarS fills the sale-line text boxes and, on each selection change, shows that
' resource's balance. Imprimir sends the same general filters to a Crystal report. Every database
' call brackets its work with Abre_Coneccion and Cierra_Coneccion on Conn, and reads client,
' company and work from VELTEVIK_ globals. KeyBuscarB and KeyBuscarS, when set, pick the row to
' reposition to after a search.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FormVNotaVentaRECR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each filter box goes to the procedure as its text, or as an empty string when blank. Errors
    ''' and an empty result show only a message box. The grid is still bound afterwards, so an empty
    ''' search leaves it showing no rows.
    ''' </summary>
    Private Sub Buscar()
        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)
        Dim SQLQuery As String = "exec TORVEREX_mrecursos_buscar @Cliente,@Empresa"
        SQLQuery = SQLQuery & ",@IdRec"
        SQLQuery = SQLQuery & ",@Nombre"
        SQLQuery = SQLQuery & ",@Clase"
        SQLQuery = SQLQuery & ",@NombreClase"
        SQLQuery = SQLQuery & ",@TipoCosto"
        SQLQuery = SQLQuery & ",@ConStock"
        SQLQuery = SQLQuery & ",@Vigente"
        SQLQuery = SQLQuery & ",@TipoUso"

        Dim da As New SqlClient.SqlDataAdapter(SQLQuery, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec2.Text <> "", TxtIdRec2.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre2.Text <> "", TxtNombre2.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@TipoCosto", IIf(ComboTipoCosto.Text <> "", ComboTipoCosto.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@ConStock", IIf(ComboConStock.Text <> "", ComboConStock.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Vigente", IIf(ComboVigente.Text <> "", ComboVigente.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@TipoUso", IIf(ComboTipoUsoRec.Text <> "", ComboTipoUsoRec.Text, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
            ' Zero rows is raised as an exception only so the Catch shows the same message box.
            ' The connection is then closed below as usual.
            If dt.Rows.Count = 0 Then
                Throw New System.Exception("No se encontro Ningun Registro")
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
        End Try
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default

        ' The grid is first bound to the table itself. It is rebound to the BindingSource only
        ' when a key is set, so that bs.Position can drive the current row.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscarB <> "" Then
            ' Find returns -1 when no row has IdRec equal to KeyBuscarB, so the scroll below is
            ' skipped in that case.
            Dim indice As Integer = bs.Find("IdRec", KeyBuscarB)
            bs.Position = indice
            DGVBuscar.DataSource = bs
            If indice >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = indice
            End If
        End If

        ' Editing is enabled after every search, including a failed or empty one.
        ButtonEditar.Enabled = True
    End Sub


    Private Sub Imprimir()
        Dim reporte As New ReportDocument
        Dim printf As New FormInformes
        ' The .rpt file is loaded from the folder in VELTEVIK_RutaInformes at run time.
        reporte.Load(VELTEVIK_RutaInformes & "\Lis_Recursos.rpt")
        reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim LogInfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim conInfo As New CrystalDecisions.Shared.ConnectionInfo
        ' Each table gets this session's logon, and its Location is re-pointed to
        ' VELTEVIK_Conn_bdatos.dbo.<table>. This makes the report read from the configured database
        ' instead of the one stored in the .rpt file.
        For Each tbl As Table In reporte.Database.Tables
            conInfo.ServerName = VELTEVIK_Conn_ftp
            conInfo.DatabaseName = VELTEVIK_Conn_bdatos
            conInfo.UserID = VELTEVIK_Conn_usuario
            conInfo.Password = VELTEVIK_Conn_clave
            LogInfo = tbl.LogOnInfo
            LogInfo.ConnectionInfo = conInfo
            tbl.ApplyLogOnInfo(LogInfo)

            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name
        Next

        reporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)
        reporte.SetParameterValue("@idrec", TxtIdRec2.Text)
        reporte.SetParameterValue("@nombre", TxtNombre2.Text)
        reporte.SetParameterValue("@clase", TxtClase.Text)
        reporte.SetParameterValue("@Nombreclase", TxtNombreClase.Text)
        reporte.SetParameterValue("@vigente", ComboVigente.Text)
        reporte.SetParameterValue("@constock", ComboConStock.Text)
        reporte.SetParameterValue("@tipocosto", ComboTipoCosto.Text)

        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after the user is done with it.
        printf.CrystalReportViewer1.ReportSource = reporte
        printf.ShowDialog()
        reporte.Close()
        reporte.Dispose()
    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f2 = New FormAAyuda
        ' VELTEVIK_LlaveActual is cleared before the help form opens. Show is non-modal, so this method
        ' returns at once.
        VELTEVIK_LlaveActual = ""
        f2.Show()
    End Sub
    ''' <summary>
    ''' The text boxes take the values the globals held before this call. The globals are then
    ''' overwritten with the current DGVBuscar row, so the two sides swap one step apart.
    ''' CurrentCell must not be Nothing here, because it is not checked.
    ''' </summary>
    Private Sub AsignaVariables()
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3
        TxtPrecio.Text = VELTEVIK_varstr5

        VELTEVIK_varstr1 = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRec.Click
        Dim f2 = New FormERecursosClase
        ' The globals are cleared before the modal dialog, so TxtClaseS becomes "" unless the
        ' dialog leaves a value in VELTEVIK_varstr1.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' The action flag is set before ShowDialog, so it is in place for the whole time the
        ' dialog is open.
        VELTEVIK_AccionActual = "Seleccionar1"
        f2.ShowDialog()
        TxtClaseS.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonBuscarS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarS.Click
        Buscar2()
    End Sub

    Private Sub Buscar2()
        Abre_Coneccion(False)
        Dim SQLQuery As String
        If ComboVerRecursos.Text = "Matriz" Then
            SQLQuery = "TORVEREX_mrecursos_VerRecursos @Cliente,@Empresa,@Obra"
        Else
            SQLQuery = "exec TORVEREX_BodMovtosStock_Ver2 @Cliente,@Empresa,@Obra"
        End If
        SQLQuery = SQLQuery & ",@IdRec"
        SQLQuery = SQLQuery & ",@Nombre"
        SQLQuery = SQLQuery & ",@Clase"
        SQLQuery = SQLQuery & ",@NombreClase"
        If ComboVerRecursos.Text = "Matriz" Then
            SQLQuery = SQLQuery & ",@TipoUso"
        End If

        Dim da As New SqlClient.SqlDataAdapter(SQLQuery, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRecS.Text <> "", TxtIdRecS.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombreS.Text <> "", TxtNombreS.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClaseS.Text <> "", TxtClaseS.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClaseS.Text <> "", TxtNombreClaseS.Text, ""))
        If ComboVerRecursos.Text = "Matriz" Then
            da.SelectCommand.Parameters.AddWithValue("@TipoUso", IIf(ComboTipoUso.Text <> "", ComboTipoUso.Text, ""))
        End If
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' CommandTimeout is in seconds, so this query may run for up to 1000 seconds before it
        ' fails.
        da.SelectCommand.CommandTimeout = 1000
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As System.Exception
            ' Unlike Buscar, this shows the full exception text, stack trace included, and raises
            ' no message for an empty result.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscarS.DataSource = bs.DataSource
        DGVBuscarS.Refresh()

        If KeyBuscarS <> "" Then
            ' This looks for the key in the table column IdRecS, which Busca_Datos_Rec reads
            ' through the grid column named IdrecS.
            Dim indice As Integer = bs.Find("IdRecS", KeyBuscarS)
            bs.Position = indice
            DGVBuscarS.DataSource = bs
            If indice >= 0 Then
                DGVBuscarS.FirstDisplayedScrollingRowIndex = indice
            End If
        End If

    End Sub

    Private Sub PnHasta_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnDTPHasta.Paint

    End Sub

    Private Sub pnDTPHasta_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnDTPDesde.Paint

    End Sub

    ''' <summary>
    ''' Nothing is copied unless a cell is both current and selected.
    ''' </summary>
    Private Sub SeleccionarS()
        If Not IsNothing(Me.DGVBuscarS.CurrentCell) Then
            If Me.DGVBuscarS.CurrentCell.Selected = True Then
                TxtIdRec.Text = DGVBuscarS.Item("IdrecS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtNombre.Text = DGVBuscarS.Item("NombreS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtUnidad.Text = DGVBuscarS.Item("UnidadS", DGVBuscarS.CurrentCell.RowIndex).Value
                ' Quantity resets to 0 and then becomes "0.00" through N2. Group and decimal marks
                ' follow the current culture.
                TxtCantidad.Text = 0
                TxtPrecio.Text = DGVBuscarS.Item("TarifaNetaS", DGVBuscarS.CurrentCell.RowIndex).Value

                TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
                ' A non-numeric rate becomes 0. N0 rounds to whole units, so 1234.6 is shown as
                ' "1,235" in a culture that groups with commas.
                TxtPrecio.Text = CDbl(IIf(IsNumeric(TxtPrecio.Text), TxtPrecio.Text, 0)).ToString("N0")

            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub

    Private Sub ButtonSeleccionarS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionarS.Click
        SeleccionarS()
    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscarS.CellContentClick
        Busca_Datos_Rec()
    End Sub

    Private Sub DGVBuscar_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscarS.SelectionChanged
        Busca_Datos_Rec()
    End Sub

    ''' <summary>
    ''' This runs on every selection change and content click in DGVBuscarS, so each new row costs
    ''' two database round trips.
    ''' </summary>
    Private Sub Busca_Datos_Rec()
        If Not IsNothing(Me.DGVBuscarS.CurrentCell) Then
            If Me.DGVBuscarS.CurrentCell.Selected = True Then
                Dim sqlomando As SqlClient.SqlCommand
                Dim sqllector As SqlClient.SqlDataReader
                Dim IdRecS As String = DGVBuscarS.Item("IdrecS", DGVBuscarS.CurrentCell.RowIndex).Value

                Dim IdPptoTrabajo As Long = 0
                Abre_Coneccion(False)
                sqlomando = New SqlClient.SqlCommand
                sqlomando.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
                sqlomando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                sqlomando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                sqlomando.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
                sqlomando.Connection = Conn
                sqllector = sqlomando.ExecuteReader()

                ' If the work has no record, a message is shown and the method exits before the A
                ' boxes are touched, so they keep the previous row's values.
                If sqllector.Read() Then
                    IdPptoTrabajo = IIf(DBNull.Value.Equals(sqllector.Item("IdPptoTrabajo")), 0, sqllector.Item("IdPptoTrabajo"))
                    sqllector.Close()
                    Cierra_Coneccion()
                Else
                    sqllector.Close()
                    Cierra_Coneccion()
                    MsgBox("No encontro Obra.")
                    Exit Sub
                End If
                sqllector.Close()
                Cierra_Coneccion()

                TxtIdRecA.Text = DGVBuscarS.Item("IdrecS", DGVBuscarS.CurrentCell.RowIndex).Value
                TxtNombreA.Text = DGVBuscarS.Item("NombreS", DGVBuscarS.CurrentCell.RowIndex).Value

                Abre_Coneccion(False)
                sqlomando = New SqlClient.SqlCommand
                ' The fourth argument is passed as an empty string literal, not as a parameter.
                ' Only the first row's Saldo is read.
                sqlomando.CommandText = String.Format("exec TORVEREX_Rehace_RecursosBodegaUno @Cliente,@Empresa,@Obra,'',@IdRec")
                sqlomando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                sqlomando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                sqlomando.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
                sqlomando.Parameters.AddWithValue("@IdRec", If(IdRecS, ""))
                sqlomando.Connection = Conn
                sqllector = sqlomando.ExecuteReader()

                If sqllector.Read() Then
                    ' A null Saldo becomes 0, and so does a result with no rows (next branch).
                    ' Either way, the N4 formatting below always gets a number.
                    TxtSaldoA.Text = IIf(DBNull.Value.Equals(sqllector.Item("Saldo")), 0, sqllector.Item("Saldo"))
                Else
                    TxtSaldoA.Text = 0
                End If

                sqllector.Close()
                Cierra_Coneccion()
                ' The balance is shown with four decimals, so 12.5 becomes "12.5000".
                TxtSaldoA.Text = CDbl(TxtSaldoA.Text).ToString("N4")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Calcula runs each time the freight box loses focus, whether or not its value changed.
    ''' </summary>
    Private Sub txtFlete_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFlete.LostFocus
        Call Calcula()
    End Sub


End Class
