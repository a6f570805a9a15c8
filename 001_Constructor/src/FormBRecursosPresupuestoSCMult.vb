' Shows a budget's resources in a grid so the user can pick one and add it as a detail line to the
' quotation-request header in TxtIdSCotCabeza. Load copies the caller's globals, optionally calls
' Actualiza_Recursos_Presupuesto, fills the search combos, then Llenar loads rows into Tabla, and
' Buscar filters them through Vista. Seleccionar copies the current row into the edit panel,
' ButtonGrabar_Click saves it through Grabar, and then patches the row's quoted totals in place.
' The child dialogs receive their inputs and return their results through the shared VELTEVIK_
' globals. Option Compare Text makes the VB string tests here case-insensitive, so "pendiente"
' also matches in Buscar.
Option Compare Text

Public Class FormBRecursosPresupuestoSCMult
    Public wIdPpto As String
    Public wtipocalc As Integer
    Public MOD_AccionActual As String
    Public KeyBuscar As String

    ''' <summary>
    ''' Replaced with a new table by each Llenar, so any reference taken before a reload points at
    ''' the old rows.
    ''' </summary>
    Private Tabla As New DataTable("tabla")
    ''' <summary>
    ''' Grid data source and filter holder; Llenar rebuilds it over the new Tabla, and Buscar sets
    ''' its RowFilter.
    ''' </summary>
    Private Vista As New DataView
    ''' <summary>
    ''' Set only by Grabar and read by ButtonGrabar_Click to decide whether to close the edit panel
    ''' and patch the grid row.
    ''' </summary>
    Private GrabadoOk As Boolean

    Private Sub FormBRecursosPresupuestoSCMult_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormBRecursosPresupuestoSCMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRecursosPresupuestoSCMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller's globals are copied here because the child dialogs opened from this form
        ' overwrite VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2.
        MOD_AccionActual = VELTEVIK_AccionActual
        wIdPpto = VELTEVIK_LlaveActual
        TxtIdSCotCabeza.Text = VELTEVIK_LlaveActual2
        KeyBuscar = ""

        ' Either answer leads on to the same load; Yes only adds the refresh through
        ' Actualiza_Recursos_Presupuesto first.
        If MsgBox("¿ Actualizar informacion de Recursos ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            wtipocalc = 0
            Actualiza_Recursos_Presupuesto(wIdPpto)
        Else
            wtipocalc = 0
        End If

        ' Inicia_campos must run before Llenar, because Llenar ends in Buscar, which reads the
        ' combo texts that Inicia_campos sets to their blank first item.
        Inicia_campos()
        Llenar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Seleccionar()
    End Sub

    ''' <summary>
    ''' Builds one DataView RowFilter from the search boxes and applies it to the current Vista.
    ''' Each text box adds a LIKE '%value%' condition, escaped by Escapa_Like, and a blank box
    ''' yields '%%'. The filter stays on Vista until the next call.
    ''' </summary>
    Private Sub Buscar()
        Dim strsql As String

        strsql = "IdRec like '%" & IIf(TxtIdRecB.Text <> "", Escapa_Like(TxtIdRecB.Text), "") & "%'"
        strsql = strsql & " and Nombre like '%" & IIf(TxtNombreB.Text <> "", Escapa_Like(TxtNombreB.Text), "") & "%'"
        strsql = strsql & " and Clase like '%" & IIf(TxtClaseB.Text <> "", Escapa_Like(TxtClaseB.Text), "") & "%'"
        strsql = strsql & " and NombreClase like '%" & IIf(TxtNombreClaseB.Text <> "", Escapa_Like(TxtNombreClaseB.Text), "") & "%'"
        strsql = strsql & " and ConStock like '%" & IIf(ComboConStockB.Text <> "", Escapa_Like(ComboConStockB.Text), "") & "%'"
        strsql = strsql & " and TipoCosto like '%" & IIf(ComboTipoCostoB.Text <> "", Escapa_Like(ComboTipoCostoB.Text), "") & "%'"

        ' The balance combo adds a numeric condition: "Pendiente" keeps rows with a quote balance
        ' of 1 or more, "Cotizado" keeps rows below 1, and blank adds nothing. A balance of 0.5
        ' therefore shows only under "Cotizado".
        If ComboSaldoB.Text = "Pendiente" Then
            strsql = strsql & " and CantSaldoCotizado >=1"
        ElseIf ComboSaldoB.Text = "Cotizado" Then
            strsql = strsql & " and CantSaldoCotizado <1"
        End If

        Abre_Coneccion(False)

        ' Setting RowFilter is what changes the grid; the Select call below returns rows that are
        ' not stored.
        Vista.RowFilter = strsql
        Tabla.Select(strsql)
        DGVBuscar.Refresh()
    End Sub

    ''' <summary>
    ''' Reloads every resource of the budget from the database into a fresh Tabla and Vista, rebinds
    ''' the grid, and reapplies the current search through Buscar.
    ''' </summary>
    Private Sub Llenar()
        Abre_Coneccion(False)
        ' The first four arguments are bound parameters, and the remaining eight are fixed
        ' literals passed to the procedure positionally.
        Dim strsql As String = "exec TORVEREX_obrapresupanalisis_VerRecursos @Cliente,@Empresa,@IdPpto,@TipoCalc" &
                               ",'','','','','','','01/01/2050',''"

        Dim CMD As New SqlClient.SqlCommand(strsql, Conn)
        ' If() turns a Nothing global into an empty string, so the parameter always carries a
        ' value.
        CMD.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        CMD.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        CMD.Parameters.AddWithValue("@IdPpto", If(wIdPpto, ""))
        CMD.Parameters.AddWithValue("@TipoCalc", wtipocalc)
        Dim RS As SqlClient.SqlDataReader = CMD.ExecuteReader

        Tabla = New DataTable("tabla")

        ' The column order here must match the argument order of Rows.Add below, which fills by
        ' position; a swap would put values under the wrong headings or fail the Int64/Double
        ' conversion.
        Tabla.Columns.Add("IdPpto", GetType(Int64))
        Tabla.Columns.Add("NroPpto", GetType(Int64))
        Tabla.Columns.Add("NombrePpto", GetType(String))
        Tabla.Columns.Add("Clase", GetType(String))
        Tabla.Columns.Add("NombreClase", GetType(String))
        Tabla.Columns.Add("IdRec", GetType(String))
        Tabla.Columns.Add("Nombre", GetType(String))
        Tabla.Columns.Add("Unidad", GetType(String))
        Tabla.Columns.Add("TipoCosto", GetType(String))
        Tabla.Columns.Add("PUnitario", GetType(Double))
        Tabla.Columns.Add("FechaAct", GetType(String))
        Tabla.Columns.Add("ConStock", GetType(String))
        Tabla.Columns.Add("Cantidad", GetType(Double))
        Tabla.Columns.Add("Vunitario", GetType(Double))
        Tabla.Columns.Add("PrecioPedido", GetType(Double))
        Tabla.Columns.Add("CantPedido", GetType(Double))
        Tabla.Columns.Add("TotalPedido", GetType(Double))
        Tabla.Columns.Add("CantSaldoPedido", GetType(Double))
        Tabla.Columns.Add("TotalSaldoPedido", GetType(Double))
        Tabla.Columns.Add("PrecioCotizado", GetType(Double))
        Tabla.Columns.Add("CantCotizado", GetType(Double))
        Tabla.Columns.Add("TotalCotizado", GetType(Double))
        Tabla.Columns.Add("CantSaldoCotizado", GetType(Double))
        Tabla.Columns.Add("TotalSaldoCotizado", GetType(Double))
        Tabla.Columns.Add("PrecioCompra", GetType(Double))
        Tabla.Columns.Add("CantCompra", GetType(Double))
        Tabla.Columns.Add("TotalCompra", GetType(Double))
        Tabla.Columns.Add("CantSaldoCompra", GetType(Double))
        Tabla.Columns.Add("TotalSaldoCompra", GetType(Double))
        Tabla.Columns.Add("PrecioRecibido", GetType(Double))
        Tabla.Columns.Add("CantRecibido", GetType(Double))
        Tabla.Columns.Add("TotalRecibido", GetType(Double))
        Tabla.Columns.Add("CantSaldoRecibido", GetType(Double))
        Tabla.Columns.Add("TotalSaldoRecibido", GetType(Double))
        Tabla.Columns.Add("PUCompra", GetType(Double))

        ' Each reader row becomes one table row, and all 35 fields are read by name from the
        ' result set.
        While RS.Read
            Tabla.Rows.Add(RS("IdPpto"), RS("NroPpto"), RS("NombrePpto"), RS("Clase"), RS("NombreClase"), RS("IdRec"),
                           RS("Nombre"), RS("Unidad"), RS("TipoCosto"), RS("PUnitario"), RS("FechaAct"),
                           RS("ConStock"), RS("Cantidad"), RS("Vunitario"), RS("PrecioPedido"), RS("CantPedido"),
                           RS("TotalPedido"), RS("CantSaldoPedido"),
                           RS("TotalSaldoPedido"), RS("PrecioCotizado"), RS("CantCotizado"), RS("TotalCotizado"),
                           RS("CantSaldoCotizado"), RS("TotalSaldoCotizado"),
                           RS("PrecioCompra"), RS("CantCompra"), RS("TotalCompra"), RS("CantSaldoCompra"),
                           RS("TotalSaldoCompra"), RS("PrecioRecibido"), RS("CantRecibido"),
                           RS("TotalRecibido"), RS("CantSaldoRecibido"), RS("TotalSaldoRecibido"), RS("PUCompra"))
        End While

        Cierra_Coneccion()

        ' A new DataView is needed because Tabla is a new object; the old Vista still points at
        ' the previous table.
        Vista = New DataView(Tabla)
        DGVBuscar.DataSource = Vista
        DGVBuscar.Refresh()

        Buscar()
    End Sub

    ''' <summary>
    ''' Prints the resource list through a report file from VELTEVIK_RutaInformes, passing the
    ''' budget and the current search fields as report parameters.
    ''' </summary>
    Private Sub Imprimir()
        Dim myReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim fInformes As New FormInformes

        myReportDocument.Load(VELTEVIK_RutaInformes & "\" & "Lis_RecursosPresupuesto.rpt")
        myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        ' Points every table of the report at the configured server and database, and qualifies
        ' each location as database.dbo.table.
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myReportDocument.Database.Tables
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
        Next

        myReportDocument.SetParameterValue("@cliente", VELTEVIK_Cliente)
        myReportDocument.SetParameterValue("@empresa", VELTEVIK_Empresa)
        myReportDocument.SetParameterValue("@IdPpto", wIdPpto)

        ' Passes the raw text of the search boxes rather than the escaped filter; the balance
        ' combo is not sent, and @Vigente always gets an empty string.
        myReportDocument.SetParameterValue("@idrec", TxtIdRecB.Text)
        myReportDocument.SetParameterValue("@nombre", TxtNombreB.Text)
        myReportDocument.SetParameterValue("@clase", TxtClaseB.Text)
        myReportDocument.SetParameterValue("@nombreclase", TxtNombreClaseB.Text)
        myReportDocument.SetParameterValue("@constock", ComboConStockB.Text)
        myReportDocument.SetParameterValue("@Vigente", "")
        myReportDocument.SetParameterValue("@tipocosto", ComboTipoCostoB.Text)
        myReportDocument.SetParameterValue("@FechaAct", DTPFechaActB.Value)

        fInformes.CrystalReportViewer1.ReportSource = myReportDocument
        fInformes.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resets the search controls and fills the combos. Items are appended without clearing, so the
    ''' method runs once, from Load. The edit panel starts disabled until Seleccionar fills it.
    ''' </summary>
    Private Sub Inicia_campos()
        PanelGrabar.Enabled = False

        TxtNombreB.Text = ""
        TxtIdRecB.Text = ""
        TxtNombreClaseB.Text = ""
        DTPFechaActB.Value = "01-01-2020"
        ComboConStockB.Items.Add("")
        ComboConStockB.Items.Add("Si")
        ComboConStockB.Items.Add("No")
        ComboConStockB.SelectedIndex = 0

        ComboTipoCostoB.Items.Add("")
        ' The cost-type combo lists a blank entry, then elements 0 to 5 of aTipoCosto in that
        ' order.
        ComboTipoCostoB.Items.Add(aTipoCosto(0))
        ComboTipoCostoB.Items.Add(aTipoCosto(1))
        ComboTipoCostoB.Items.Add(aTipoCosto(2))
        ComboTipoCostoB.Items.Add(aTipoCosto(3))
        ComboTipoCostoB.Items.Add(aTipoCosto(4))
        ComboTipoCostoB.Items.Add(aTipoCosto(5))
        ComboTipoCostoB.SelectedIndex = 0

        ComboSaldoB.Items.Add("")
        ComboSaldoB.Items.Add("Pendiente")
        ComboSaldoB.Items.Add("Cotizado")
        ComboSaldoB.SelectedIndex = 0

        ' Single full-row selection makes CurrentCell.RowIndex the one row that every button below
        ' acts on.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = True
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    ''' <summary>
    ''' Loads the current grid row into the edit panel and defaults the quantity to the row's
    ''' remaining balance still to be quoted. It needs a current cell that is also selected;
    ''' otherwise it shows a message and the panel stays as it was.
    ''' </summary>
    Private Sub Seleccionar()

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                ' A detail id of 0 together with a factor of 1 starts a new line in the row's own
                ' unit; the packaging unit starts equal to Unidad.
                TxtIdSCotDetalle.Text = 0
                TxtIdRec.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNombre.Text = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                TxtUnidad.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                TxtUniEmbalaje.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                TxtFactor.Text = 1
                TxtCantidad.Text = DGVBuscar.Item("CantSaldoCotizado", DGVBuscar.CurrentCell.RowIndex).Value


                TxtNotas.Text = ""
                ' A nonzero result from Verif_RecConvenio replaces the blank note with the
                ' agreement note that Grabar saves.
                If Verif_RecConvenio(TxtIdRec.Text) <> 0 Then
                    TxtNotas.Text = "Recurso con convenio"
                End If

                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                PanelGrabar.Enabled = True

                ' Rounds a positive quantity up to the next whole number. 4.2 gives a fraction of
                ' 0.2, which takes the first branch and becomes 5.00. 4.7 rounds to 5, so the
                ' difference is -0.3, which takes the second branch and also gives 5.00. A whole 4
                ' gives 4.00.
                If ((CDbl(TxtCantidad.Text) - System.Math.Round(CDbl(TxtCantidad.Text), 0) > 0) And
                    (CDbl(TxtCantidad.Text) - System.Math.Round(CDbl(TxtCantidad.Text), 0) < 0.5)) Then
                    TxtCantidad.Text = System.Math.Round(CDbl(TxtCantidad.Text) + 1, 0).ToString("N2")
                Else
                    TxtCantidad.Text = System.Math.Round(CDbl(TxtCantidad.Text), 0, MidpointRounding.AwayFromZero).ToString("N2")
                End If

            Else
                MsgBox("Debe seleccionar Recurso.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Saves only when the quantity parses to a nonzero number; a failed save returns early, so the
    ''' panel stays enabled for another try.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If CDbl(TxtCantidad.Text) <> 0 Then
            Grabar()
            If Not GrabadoOk Then Exit Sub
            PanelGrabar.Enabled = False
            ' Updates the bound row without reloading. It adds quantity × factor in base units,
            ' then recomputes the balance. Example: Cantidad 40, CantCotizado 0, saving 3 × 12
            ' gives CantCotizado 36 and CantSaldoCotizado 4.
            DGVBuscar.Item("CantCotizado", DGVBuscar.CurrentCell.RowIndex).Value = DGVBuscar.Item("CantCotizado", DGVBuscar.CurrentCell.RowIndex).Value + (CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text))
            DGVBuscar.Item("CantSaldoCotizado", DGVBuscar.CurrentCell.RowIndex).Value = DGVBuscar.Item("Cantidad", DGVBuscar.CurrentCell.RowIndex).Value - DGVBuscar.Item("CantCotizado", DGVBuscar.CurrentCell.RowIndex).Value
            ' Reapplies the filter, so under "Pendiente" a row whose balance falls below 1 drops
            ' out of the grid.
            Buscar()
        Else
            MsgBox("Debe especificar cantidad.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Inserts one detail line through the stored procedure and writes the new id from its output
    ''' parameter into TxtIdSCotDetalle. Any exception is shown in full and leaves GrabadoOk False.
    ''' </summary>
    Private Sub Grabar()
        GrabadoOk = False
        Try

            Abre_Coneccion(False)

            Dim CMD As New SqlClient.SqlCommand("TORVEREX_compscdetalle_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure

            Dim Param_IdSCotDetalle As New SqlClient.SqlParameter("@IdSCotDetalle", SqlDbType.BigInt)
            ' Both detail ids are sent as 0, so every call asks for a new line and never edits an
            ' existing one.
            Param_IdSCotDetalle.Value = 0
            CMD.Parameters.Add(Param_IdSCotDetalle)

            Dim Param_IdSCotCabeza As New SqlClient.SqlParameter("@idscotcabeza", SqlDbType.BigInt)
            ' Val returns 0 for a non-numeric header box instead of raising an error.
            Param_IdSCotCabeza.Value = Val(TxtIdSCotCabeza.Text)
            CMD.Parameters.Add(Param_IdSCotCabeza)

            Dim Param_IdRec As New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            Param_IdRec.Value = TxtIdRec.Text
            CMD.Parameters.Add(Param_IdRec)

            Dim Param_UniEmbalaje As New SqlClient.SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            Param_UniEmbalaje.Value = TxtUniEmbalaje.Text
            CMD.Parameters.Add(Param_UniEmbalaje)

            ' Factor and quantity go as Money, and CDbl raises an error inside the Try if either
            ' box does not hold a number.
            Dim Param_factor As New SqlClient.SqlParameter("@factor", SqlDbType.Money)
            Param_factor.Value = CDbl(TxtFactor.Text)
            CMD.Parameters.Add(Param_factor)

            Dim Param_Cantidad As New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
            Param_Cantidad.Value = CDbl(TxtCantidad.Text)
            CMD.Parameters.Add(Param_Cantidad)

            Dim Param_Notas As New SqlClient.SqlParameter("@notas", SqlDbType.VarChar, 60)
            Param_Notas.Value = TxtNotas.Text
            CMD.Parameters.Add(Param_Notas)

            Dim Param_IdSDetalle As New SqlClient.SqlParameter("@idsdetalle", SqlDbType.BigInt)
            Param_IdSDetalle.Value = 0
            CMD.Parameters.Add(Param_IdSDetalle)

            Dim Param_IdSCotDetalleAct As New SqlClient.SqlParameter("@IdSCotDetalleAct", SqlDbType.BigInt)
            Param_IdSCotDetalleAct.Direction = ParameterDirection.Output
            CMD.Parameters.Add(Param_IdSCotDetalleAct)

            CMD.ExecuteReader()

            Cierra_Coneccion()

            ' The output value is read only after the command has run and the connection has been
            ' closed.
            TxtIdSCotDetalle.Text = Param_IdSCotDetalleAct.Value
            GrabadoOk = True

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the packaging-unit picker for the current resource. A returned factor of 0 means
    ''' nothing was chosen, and the unit, factor and quantity stay unchanged.
    ''' </summary>
    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click
        Dim f As New FormBUniEmbalaje

        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = TxtIdRec.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varnum1 = 0 Then Exit Sub
        ' The old factor is kept so the quantity can be rescaled after TxtFactor is overwritten.
        Dim wFactorAnt As Double = CDbl(TxtFactor.Text)
        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        TxtFactor.Text = VELTEVIK_varnum1

        If CDbl(TxtCantidad.Text) <> 0 Then
            ' Converts the quantity from the previous factor into the new packaging units. Example:
            ' 25 units with a factor of 12 gives 2.0833, which the rounding below turns into 3.00.
            ' On save, 3 × 12 = 36 base units are added to CantCotizado.
            TxtCantidad.Text = CDbl(TxtCantidad.Text) * wFactorAnt / CDbl(TxtFactor.Text)
            ' Uses the same upward rounding as Seleccionar, so the saved quantity never falls
            ' below the converted value.
            If ((CDbl(TxtCantidad.Text) - System.Math.Round(CDbl(TxtCantidad.Text), 0) > 0) And
                (CDbl(TxtCantidad.Text) - System.Math.Round(CDbl(TxtCantidad.Text), 0) < 0.5)) Then
                TxtCantidad.Text = System.Math.Round(CDbl(TxtCantidad.Text) + 1, 0).ToString("N2")
            Else
                TxtCantidad.Text = System.Math.Round(CDbl(TxtCantidad.Text), 0, MidpointRounding.AwayFromZero).ToString("N2")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the class filter boxes from the class picker. Both results are cleared first, so the
    ''' boxes end up empty unless the picker sets them. The grid is not refiltered until Buscar
    ''' runs.
    ''' </summary>
    Private Sub ButtonAyudaClaseB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClaseB.Click
        Dim f As New FormERecursosClase

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' The class picker returns the code and name through VELTEVIK_varstr1 and VELTEVIK_varstr2.
        VELTEVIK_AccionActual = "Seleccionar1"
        f.ShowDialog()
        TxtClaseB.Text = VELTEVIK_varstr1
        TxtNombreClaseB.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Prints the per-activity report for the current row's budget and class. Unlike the other row
    ''' buttons, it checks only that a current cell exists, not that it is selected.
    ''' </summary>
    Private Sub ButtonInfRecxActiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfRecxActiv.Click
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar Recurso.")
            Exit Sub
        End If

        Dim myReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim fInformes As New FormInformes

        myReportDocument.Load(VELTEVIK_RutaInformes & "\" & "Inf_PptoRecursosActiv.rpt")
        myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myReportDocument.Database.Tables
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
        Next

        myReportDocument.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myReportDocument.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myReportDocument.SetParameterValue("@IdPpto", DGVBuscar.Item("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value)
        myReportDocument.SetParameterValue("@Clase", DGVBuscar.Item("Clase", DGVBuscar.CurrentCell.RowIndex).Value)

        fInformes.CrystalReportViewer1.ReportSource = myReportDocument
        fInformes.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the resource editor on the current row's IdRec. The grid is not reloaded afterwards,
    ''' so any edits show only after the next Llenar.
    ''' </summary>
    Private Sub ButtonRecursos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecursos.Click
        Dim fRecursos As New FormERecursos

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                fRecursos.ShowDialog()
            Else
                MsgBox("Debe seleccionar Recurso.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens FormGRecursosDoc for the current resource, with "SR" in VELTEVIK_LlaveActual2 choosing
    ''' which documents it lists. ButtonOC_Click and ButtonDoc_Click do the same with "OC" and "DT".
    ''' </summary>
    Private Sub ButtonSR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSR.Click
        Dim fRecursosSC As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "SR"
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                fRecursosSC.ShowDialog()
            Else
                MsgBox("Debe seleccionar registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If
    End Sub

    Private Sub ButtonOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOC.Click
        Dim fRecursosSC As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "OC"
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                fRecursosSC.ShowDialog()
            Else
                MsgBox("Debe seleccionar registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If
    End Sub

    Private Sub ButtonDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoc.Click
        Dim fRecursosSC As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "DT"
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                fRecursosSC.ShowDialog()
            Else
                MsgBox("Debe seleccionar registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Passes this form's name as the help key and shows the help window modelessly, so this form
    ''' stays usable.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda

        VELTEVIK_LlaveActual = "FormBRecursosPresupuestoSCMult"
        f.Show()
    End Sub
End Class
