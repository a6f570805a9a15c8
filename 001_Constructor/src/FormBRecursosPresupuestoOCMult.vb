' Lets the user pick resources from one budget and add them, one at a time, as detail lines of the
' order whose header id arrives from the caller. Load copies its context out of shared VELTEVIK_
' globals, can refresh the budget resources, then Llenar reads them into an in-memory table that
' DGVBuscar shows through a DataView, which Buscar filters. Choosing a row fills the entry panel
' and the area and partida fields, and Calcula keeps the net price, tax-inclusive price and
' subtotal in step. ButtonGrabar checks unit, quantity and price, calls Grabar to insert the line,
' then updates that grid row's ordered and balance quantities in memory. Option Compare Text makes
' =, <> and Like on strings case-insensitive, so the "No", "FP", "Si" and "Positivo" tests also
' match other casings.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Public Class FormBRecursosPresupuestoOCMult
    ''' <summary>
    ''' Budget id copied from VELTEVIK_LlaveActual on Load. It is passed to every procedure and
    ''' report that works on this budget, and CLng is applied to it in Load, so it must hold numeric
    ''' text.
    ''' </summary>
    Public wIdPpto As String
    Public wtipocalc As Integer

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the IdRec of the row last selected, opened for editing or sent to a document dialog.
    ''' Load resets it to empty.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Pending balance, in base units, of the selected row (its CantSaldoPedido), set by
    ''' Seleccionar. ButtonGrabar compares quantity times factor against it. It may be zero or
    ''' negative.
    ''' </summary>
    Public xcantmax As Double
    ''' <summary>
    ''' Company option read on Load. When it is "No" and the order mode is not "FP", ButtonGrabar
    ''' refuses quantities above xcantmax.
    ''' </summary>
    Public xcompraFP As String
    Public xmodoOC As String
    ''' <summary>
    ''' Rebuilt from scratch by each Llenar call, so its columns always match the order of values
    ''' that Llenar adds per row.
    ''' </summary>
    Private Tabla As New DataTable("tabla")
    ''' <summary>
    ''' Bound to DGVBuscar. Buscar filters the grid only through this view's RowFilter.
    ''' </summary>
    Private Vista As New DataView
    ''' <summary>
    ''' Standard numeric format string for unit prices, built on Load. For example, a setting of "4"
    ''' gives "N4", so 12.5 shows as 12.5000. An empty setting falls back to "N2".
    ''' </summary>
    Private DecPpto As String

    Private Sub FormBRecursosPresupuestoOCMult_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormBRecursosPresupuestoOCMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The caller passes its context through the VELTEVIK_ globals before opening the form. These are
    ''' the budget id, order header id, TxtCambio value and order mode.
    ''' </summary>
    Private Sub FormBRecursosPresupuestoOCMult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        wIdPpto = VELTEVIK_LlaveActual
        TxtIdOCabeza.Text = VELTEVIK_LlaveActual2
        TxtCambio.Text = VELTEVIK_LlaveActual3
        xmodoOC = VELTEVIK_LlaveActual4

        ' Answering Yes refreshes the budget resources through Actualiza_Recursos_Presupuesto
        ' before they are read. No loads whatever is already stored.
        If MsgBox("¿ Actualizar informacion de Recursos ?" _
        , MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            wtipocalc = 0

            Actualiza_Recursos_Presupuesto(CLng(wIdPpto))
        Else
            wtipocalc = 0
        End If

        KeyBuscar = ""

        xcompraFP = Lee_Opciones("ComprasFP")

        'Personaliza decimales en precio unitario
        DecPpto = Lee_DecimalesPpto("Can_ObraPresupRec_PUnitario")
        ' Lee_DecimalesPpto returns the number of decimals as text. The "N" prefix turns it into
        ' the format used for TxtPrecio in Seleccionar.
        If DecPpto = "" Then
            DecPpto = "N2"
        Else
            DecPpto = "N" & DecPpto
        End If

        ' Order matters here. Inicia_campos must fill the filter combos before Llenar, because
        ' Llenar ends with Buscar, which reads them. Index 0 is the empty item, so the first
        ' filter matches every row.
        AsignaAreaPartida()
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
        ' Clears the area and partida fields first, so values from the previous row do not survive
        ' when the lookup for the new row returns zero or several rows.
        limpiarAreaPartida()
        Seleccionar()
        SeleccionarAreaPartida()
    End Sub
    Private Sub Llenar()
        Abre_Coneccion(False)
        Dim Comando As String

        ' Only the first four arguments are bound from the form. The remaining eight are fixed
        ' literals passed to the procedure as they stand.
        Comando = "exec TORVEREX_obrapresupanalisis_VerRecursos " _
        & "@Cliente" _
        & ",@Empresa" _
        & ",@IdPpto" _
        & ",@TipoCalc" _
        & ",'','','','','','','01/01/2050',''"

        Dim cmd As New SqlCommand(Comando, Conn)
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@IdPpto", wIdPpto)
        cmd.Parameters.AddWithValue("@TipoCalc", wtipocalc)
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader()

        Try
            ' A new table replaces the old one, so a reload never appends duplicate rows. Columns
            ' are declared in the same order as the values in Rows.Add below, because that
            ' overload assigns values by position.
            Tabla = New DataTable("tabla")

            Tabla.Columns.Add("IdPpto", Type.GetType("System.Int64"))
            Tabla.Columns.Add("NroPpto", Type.GetType("System.Int64"))
            Tabla.Columns.Add("NombrePpto", Type.GetType("System.String"))
            Tabla.Columns.Add("Clase", Type.GetType("System.String"))
            Tabla.Columns.Add("NombreClase", Type.GetType("System.String"))
            Tabla.Columns.Add("IdRec", Type.GetType("System.String"))
            Tabla.Columns.Add("Nombre", Type.GetType("System.String"))
            Tabla.Columns.Add("Unidad", Type.GetType("System.String"))
            Tabla.Columns.Add("TipoCosto", Type.GetType("System.String"))
            Tabla.Columns.Add("PUnitario", Type.GetType("System.Double"))
            Tabla.Columns.Add("FechaAct", Type.GetType("System.String"))
            Tabla.Columns.Add("ConStock", Type.GetType("System.String"))
            Tabla.Columns.Add("Cantidad", Type.GetType("System.Double"))
            Tabla.Columns.Add("Vunitario", Type.GetType("System.Double"))
            Tabla.Columns.Add("PrecioPedido", Type.GetType("System.Double"))
            Tabla.Columns.Add("CantPedido", Type.GetType("System.Double"))
            Tabla.Columns.Add("TotalPedido", Type.GetType("System.Double"))
            Tabla.Columns.Add("CantSaldoPedido", Type.GetType("System.Double"))
            Tabla.Columns.Add("TotalSaldoPedido", Type.GetType("System.Double"))
            Tabla.Columns.Add("PrecioCotizado", Type.GetType("System.Double"))
            Tabla.Columns.Add("CantCotizado", Type.GetType("System.Double"))
            Tabla.Columns.Add("TotalCotizado", Type.GetType("System.Double"))
            Tabla.Columns.Add("CantSaldoCotizado", Type.GetType("System.Double"))
            Tabla.Columns.Add("TotalSaldoCotizado", Type.GetType("System.Double"))
            Tabla.Columns.Add("PrecioCompra", Type.GetType("System.Double"))
            Tabla.Columns.Add("CantCompra", Type.GetType("System.Double"))
            Tabla.Columns.Add("TotalCompra", Type.GetType("System.Double"))
            Tabla.Columns.Add("CantSaldoCompra", Type.GetType("System.Double"))
            Tabla.Columns.Add("TotalSaldoCompra", Type.GetType("System.Double"))
            Tabla.Columns.Add("PrecioRecibido", Type.GetType("System.Double"))
            Tabla.Columns.Add("CantRecibido", Type.GetType("System.Double"))
            Tabla.Columns.Add("TotalRecibido", Type.GetType("System.Double"))
            Tabla.Columns.Add("CantSaldoRecibido", Type.GetType("System.Double"))
            Tabla.Columns.Add("TotalSaldoRecibido", Type.GetType("System.Double"))
            Tabla.Columns.Add("PUCompra", Type.GetType("System.Double"))

            While dr.Read()
                ' Values are taken by column name from the reader and placed by position into the
                ' table. Any column the procedure does not return raises an exception here, which
                ' the Catch below reports.
                Tabla.Rows.Add(dr("IdPpto"), dr("NroPpto"), dr("NombrePpto"), dr("Clase"), dr("NombreClase"), dr("IdRec"), dr("Nombre"), dr("Unidad"), _
                               dr("TipoCosto"), dr("PUnitario"), dr("FechaAct"), dr("ConStock"), _
                               dr("Cantidad"), dr("Vunitario"), _
                               dr("PrecioPedido"), dr("CantPedido"), dr("TotalPedido"), dr("CantSaldoPedido"), dr("TotalSaldoPedido"), _
                               dr("PrecioCotizado"), dr("CantCotizado"), dr("TotalCotizado"), dr("CantSaldoCotizado"), dr("TotalSaldoCotizado"), _
                               dr("PrecioCompra"), dr("CantCompra"), dr("TotalCompra"), dr("CantSaldoCompra"), dr("TotalSaldoCompra"), _
                               dr("PrecioRecibido"), dr("CantRecibido"), dr("TotalRecibido"), dr("CantSaldoRecibido"), dr("TotalSaldoRecibido"), dr("PUCompra"))

            End While

        Catch ex As Exception
            ' A failure part-way through the read is only shown. The rows already added stay, and
            ' the grid is still bound to them.
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        ' A fresh view over the new table does not carry the old view's filter, so Buscar is
        ' called to apply the current filter fields again.
        Vista = New DataView(Tabla)
        DGVBuscar.DataSource = Vista
        DGVBuscar.Refresh()

        Buscar()

    End Sub

    Private Sub Buscar()
        Dim comando As String
        ' Builds a DataView RowFilter expression with one LIKE '%value%' clause per search field,
        ' joined by "and". Quotes are doubled so that a value containing an apostrophe stays
        ' inside the quoted literal. An empty field gives LIKE '%%', so that field does not narrow
        ' the rows.
        comando = "IdRec like '%" & IIf(TxtIdRecB.Text <> "", TxtIdRecB.Text.Replace("'", "''"), "") & "%'"

        comando = comando & " and Nombre like '%" & IIf(TxtNombreB.Text <> "", TxtNombreB.Text.Replace("'", "''"), "") & "%'"

        comando = comando & " and Clase like '%" & IIf(TxtClaseB.Text <> "", TxtClaseB.Text.Replace("'", "''"), "") & "%'"

        comando = comando & " and NombreClase like '%" & IIf(TxtNombreClaseB.Text <> "", TxtNombreClaseB.Text.Replace("'", "''"), "") & "%'"

        comando = comando & " and ConStock like '%" & IIf(ComboConStockB.Text <> "", ComboConStockB.Text.Replace("'", "''"), "") & "%'"

        comando = comando & " and TipoCosto like '%" & IIf(ComboTipoCostoB.Text <> "", ComboTipoCostoB.Text.Replace("'", "''"), "") & "%'"

        ' Positivo keeps rows whose pending balance is at least 1, and Negativo keeps the rest. A
        ' balance of 0.5, for example, counts as Negativo. An empty choice adds no clause.
        If ComboSaldoB.Text = "Positivo" Then
            comando = comando & " and CantSaldoPedido >=1"
        ElseIf ComboSaldoB.Text = "Negativo" Then
            comando = comando & " and CantSaldoPedido <1"
        End If

        Abre_Coneccion(False)

        ' Because DGVBuscar is bound to Vista, setting the filter updates the visible rows at
        ' once.
        Vista.RowFilter = comando

        Tabla.Select(comando)
        DGVBuscar.Refresh()

    End Sub
    Private Sub limpiarAreaPartida()
        txtCodArea.Text = ""
        txtCodPartida.Text = ""
        txtNomArea.Text = ""
        txtNomPartida.Text = ""
        ' The grid is unbound before Rows.Clear, because DataGridView does not allow clearing rows
        ' while a data source is set.
        DGVareaPartida.DataSource = Nothing
        DGVareaPartida.Rows.Clear()
    End Sub

    Private Sub Imprimir()

        Dim cr As New ReportDocument
        Dim form As New FormInformes

        ' The report file is loaded from the folder held in VELTEVIK_RutaInformes.
        cr.Load(VELTEVIK_RutaInformes & "\Lis_RecursosPresupuesto.rpt")

        cr.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim tbl As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Each report table gets the application's server, database and credentials. Its Location
        ' is rewritten to "<database>.dbo.<table>", so the report reads the configured database
        ' and not the one stored in the .rpt file.
        For Each tbl In cr.Database.Tables

            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave

            myTableLogonInfo = tbl.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            tbl.ApplyLogOnInfo(myTableLogonInfo)
            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name

        Next

        cr.SetParameterValue("@cliente", VELTEVIK_Cliente)
        cr.SetParameterValue("@empresa", VELTEVIK_Empresa)
        cr.SetParameterValue("@IdPpto", wIdPpto)

        ' The report receives the raw text of the filter fields, not the escaped RowFilter
        ' expression. The @clase parameter receives the class name field.
        cr.SetParameterValue("@idrec", TxtIdRecB.Text)
        cr.SetParameterValue("@nombre", TxtNombreB.Text)
        cr.SetParameterValue("@clase", TxtNombreClaseB.Text)
        cr.SetParameterValue("@constock", ComboConStockB.Text)
        cr.SetParameterValue("@Vigente", "")
        cr.SetParameterValue("@tipocosto", ComboTipoCostoB.Text)
        ' Unlike the grid filter, the report also takes the date picker value. Its default is set
        ' in Inicia_campos.
        cr.SetParameterValue("@FechaAct", DTPFechaActB.Value)

        form.CrystalReportViewer1.ReportSource = cr
        form.ShowDialog()

    End Sub

    Private Sub Inicia_campos()

        ' The entry panel stays disabled until Seleccionar fills it. ButtonGrabar disables it
        ' again after a line is saved.
        PanelGrabar.Enabled = False

        TxtNombreB.Text = ""
        TxtIdRecB.Text = ""
        TxtNombreClaseB.Text = ""

        txtNomPartida.Text = ""
        txtNomArea.Text = ""
        txtCodArea.Text = ""
        txtCodPartida.Text = ""

        DTPFechaActB.Value = "01-01-2020"

        ' Items.Add appends each time it runs. Inicia_campos is only called from Load, so the
        ' lists are built once per form instance. In each combo, the first item is empty and means
        ' no filter.
        ComboConStockB.Items.Add("")
        ComboConStockB.Items.Add("Si")
        ComboConStockB.Items.Add("No")
        ComboConStockB.SelectedIndex = 0

        ComboTipoCostoB.Items.Add("")
        ' The cost-type list takes entries 0 to 5 of aTipoCosto, so that array needs at least six
        ' elements.
        ComboTipoCostoB.Items.Add(aTipoCosto(0))
        ComboTipoCostoB.Items.Add(aTipoCosto(1))
        ComboTipoCostoB.Items.Add(aTipoCosto(2))
        ComboTipoCostoB.Items.Add(aTipoCosto(3))
        ComboTipoCostoB.Items.Add(aTipoCosto(4))
        ComboTipoCostoB.Items.Add(aTipoCosto(5))
        ComboTipoCostoB.SelectedIndex = 0

        xcantmax = 0

        ComboSaldoB.Items.Add("")
        ComboSaldoB.Items.Add("Positivo")
        ComboSaldoB.Items.Add("Negativo")
        ComboSaldoB.SelectedIndex = 0

        ' With single full-row selection, CurrentCell.RowIndex identifies the one row that every
        ' button handler reads from.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ButtonSeleccionar.Visible = True

        LblImp2.Text = VELTEVIK_Alias_IVA
        LblImp3.Text = VELTEVIK_Alias_IVA
        ' A zero here tells Calcula to derive the tax-inclusive price from TxtPrecio, not the
        ' other way round.
        TxtPrecioMonedaImp.Text = 0
        TxtSubTotalImp.Text = 0

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        limpiarAreaPartida()
        Seleccionar()
        SeleccionarAreaPartida()
    End Sub
    Private Sub AsignaAreaPartida()

        Try
            ' When the option is not "Si", the area and partida controls are hidden and the panels
            ' and form are moved and resized to fixed pixel sizes. The empty Catch lets the form
            ' load with its designer layout if reading the option or resizing fails.
            If Lee_Opciones("AsignaAreaPart") = "Si" Then
                DGVareaPartida.Visible = True
                txtCodArea.Visible = True
                txtCodPartida.Visible = True
                txtNomArea.Visible = True
                txtNomPartida.Visible = True
            Else
                DGVareaPartida.Visible = False
                txtCodArea.Visible = False
                txtCodPartida.Visible = False
                txtNomArea.Visible = False
                txtNomPartida.Visible = False
                PanelGrabar.Size = New Drawing.Size(1148, 86)
                PanelDetalle.Location = New Drawing.Point(2, 169)
                PictureBox4.Location = New Drawing.Point(-11, 491)
                PictureBox4.Visible = True
                Me.Size = New Drawing.Size(1178, 566)
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Needs a current cell that is selected. It runs the lookup procedure for the row's IdRec and
    ''' loads every returned row into the area and partida grid.
    ''' </summary>
    Private Sub SeleccionarAreaPartida()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                Dim codRec As String = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                Dim reader As SqlClient.SqlDataReader
                Dim dtb As New DataTable
                Dim bds As New BindingSource
                Dim cmd As New SqlCommand

                Abre_Coneccion(False)
                cmd.CommandText = "exec Rpt_Informe_presupuestorecactivUNO @Cliente, @Empresa, @IdPpto, @IdRec"
                cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                cmd.Parameters.AddWithValue("@IdPpto", wIdPpto)
                cmd.Parameters.AddWithValue("@IdRec", codRec)
                cmd.Connection = Conn
                reader = cmd.ExecuteReader
                dtb.Load(reader)

                ' Exactly one area and partida row is copied into the four text fields
                ' automatically. With zero or several rows, the fields stay empty, as
                ' limpiarAreaPartida left them, until the user double-clicks a row in
                ' DGVareaPartida.
                If dtb.Rows.Count = 1 Then
                    bds.DataSource = dtb
                    ' With automatic columns off, only the designer's columns appear. Their bound
                    ' property names must match the procedure's column names, and the double-click
                    ' handler reads them by the names CodigoArea, Partida, nombreArea and
                    ' NombrePar.
                    DGVareaPartida.AutoGenerateColumns = False
                    DGVareaPartida.DataSource = bds.DataSource

                    DGVareaPartida.Refresh()
                    txtCodArea.Text = dtb.Rows.Item(0).Item("CodigoArea").ToString
                    txtNomArea.Text = dtb.Rows.Item(0).Item("NombreArea").ToString
                    txtCodPartida.Text = dtb.Rows.Item(0).Item("Partida").ToString
                    txtNomPartida.Text = dtb.Rows.Item(0).Item("NombrePar").ToString
                Else
                    bds.DataSource = dtb
                    DGVareaPartida.AutoGenerateColumns = False
                    DGVareaPartida.DataSource = bds.DataSource
                    DGVareaPartida.Refresh()
                End If
                ' The reader is closed before the shared connection is released.
                reader.Close()
                Cierra_Coneccion()
            End If
        End If
    End Sub

    Private Sub Seleccionar()

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then

                ' Reset to 0 so that, after Grabar, a non-zero value can only be the id returned
                ' by the insert.
                TxtIdODetalle.Text = 0
                TxtIdRec.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNombre.Text = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                TxtUnidad.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                TxtUniEmbalaje.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                ' A factor of 1 means the packaging unit is the base unit. ButtonGrabar rejects a
                ' differing unit while the factor is still 1.
                TxtFactor.Text = 1

                ' A zero or negative balance proposes quantity 0. xcantmax still gets the raw
                ' balance, so it can be negative.
                If DGVBuscar.Item("CantSaldoPedido", DGVBuscar.CurrentCell.RowIndex).Value > 0 Then
                    TxtCantidad.Text = DGVBuscar.Item("CantSaldoPedido", DGVBuscar.CurrentCell.RowIndex).Value
                Else
                    TxtCantidad.Text = 0
                End If
                xcantmax = DGVBuscar.Item("CantSaldoPedido", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNotas.Text = ""
                ' A non-zero agreed price from Verif_RecConvenio wins over the budget's unit
                ' price, and the note records that. A zero result falls back to the row's
                ' PUnitario.
                TxtPrecio.Text = Verif_RecConvenio(TxtIdRec.Text)
                If Val(TxtPrecio.Text) = 0 Then
                    TxtPrecio.Text = DGVBuscar.Item("PUnitario", DGVBuscar.CurrentCell.RowIndex).Value
                Else
                    TxtNotas.Text = "Precio segun convenio"
                End If

                TxtDescDet.Text = 0
                TxtSubTot.Text = CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)

                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                PanelGrabar.Enabled = True

                ' Rounds the proposed quantity up to a whole number. If the fraction is between 0
                ' and 0.5, plain rounding goes down, so 1 is added first: 4.3 becomes Round(5.3) =
                ' 5. Otherwise, rounding away from zero already goes up: 4.5 and 4.7 both become
                ' 5. Whole numbers are unchanged.
                If CDbl(TxtCantidad.Text) - Math.Round(CDbl(TxtCantidad.Text), 0) > 0 And CDbl(TxtCantidad.Text) - Math.Round(CDbl(TxtCantidad.Text), 0) < 0.5 Then
                    TxtCantidad.Text = (Math.Round(CDbl(TxtCantidad.Text) + 1, 0)).ToString("N2")
                Else
                    TxtCantidad.Text = (Math.Round(CDbl(TxtCantidad.Text), 0, MidpointRounding.AwayFromZero)).ToString("N2")
                End If

                ' Quantity, discount and subtotal always show two decimals. The price uses the
                ' budget-specific DecPpto format.
                TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
                TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString(DecPpto)
                TxtDescDet.Text = CDbl(TxtDescDet.Text).ToString("N2")
                TxtSubTot.Text = CDbl(TxtSubTot.Text).ToString("N2")

                ' Zeroing the tax-inclusive price makes Calcula rebuild it and the subtotals from
                ' the selected price.
                TxtPrecioMonedaImp.Text = 0

                Calcula()

            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the entered price does not exceed the unit price of the same resource in
    ''' the working budget of the current project (IdPptoTrabajo of VELTEVIK_Obra), or when the user
    ''' accepts the higher price. Note that it compares against that budget, not against wIdPpto.
    ''' </summary>
    Private Function Chequea_Precio_Ppto() As Boolean
        Dim wretorno As Boolean

        Dim wIdPptoTrabajo As Long = 0
        Dim wPUnitario As Double

        'Lee Obra para obtener IdPptoTrabajo
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand

        cmd.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        cmd.Connection = Conn
        Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader

        If reader.Read Then
            ' A null working-budget id becomes 0, which the next query then uses as the budget id.
            wIdPptoTrabajo = IIf(DBNull.Value.Equals(reader("IdPptoTrabajo")), 0, reader("IdPptoTrabajo"))

            reader.Close()
            Cierra_Coneccion()
        Else
            reader.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            ' Leaving without setting wretorno returns the Boolean default False, so ButtonGrabar
            ' stops without saving.
            Exit Function
        End If

        reader.Close()
        Cierra_Coneccion()

        Abre_Coneccion(False)

        Dim cmd2 As New SqlCommand
        cmd2.CommandText = "select PUnitario from obrapresuprec where cliente=@Cliente and empresa=@Empresa and IdPpto=@IdPpto and IdRec=@IdRec"
        cmd2.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd2.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd2.Parameters.AddWithValue("@IdPpto", wIdPptoTrabajo)
        cmd2.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        cmd2.Connection = Conn
        Dim reader2 As SqlClient.SqlDataReader = cmd2.ExecuteReader

        ' If the resource has no row in that budget, wPUnitario stays 0, so any positive price
        ' triggers the confirmation prompt.
        If reader2.Read Then
            wPUnitario = IIf(DBNull.Value.Equals(reader2("PUnitario")), 0, reader2("PUnitario"))
        End If

        reader2.Close()
        Cierra_Coneccion()

        ' A price equal to or below the budget price passes silently. For example, 120 against a
        ' budget price of 100 asks the user to confirm.
        If CDbl(TxtPrecio.Text) - wPUnitario <= 0 Then
            wretorno = True
        Else
            If MsgBox("Precio supera al Precio del Presupuesto. ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                wretorno = True
            Else
                wretorno = False
            End If
        End If

        Return wretorno
    End Function

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' The checks run in order: packaging unit and factor, then budget quantity, then price
        ' against the budget, then a non-zero quantity. Each failure stops the save.
        If TxtUnidad.Text <> TxtUniEmbalaje.Text And CDbl(TxtFactor.Text) = 1 Then
            MsgBox("Debe revizar Factor de conversion de Unidad de embalaje. Si esta es distinta de Unidad minima, Factor no puede ser igual a 1")
        Else
            ' Quantity is compared in base units. For example, 5 packages with factor 12 gives 60,
            ' which is refused against a pending balance of 50 unless the option allows purchases
            ' outside the budget or the order mode is "FP".
            If xcompraFP = "No" And xmodoOC <> "FP" And xcantmax < CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text) Then

                MsgBox("ATENCION RECURSO SOLICITADO EXCEDE LO PRESUPUESTADO, debido a la configuración empresa las cantidades de Recursos que excedan el presupuesto deben comprarse en una OC catalogada como fuera de presupuesto. Esta OC excede el presupuesto :")
            Else

                If Chequea_Precio_Ppto() = False Then
                    Exit Sub
                End If

                If CDbl(TxtCantidad.Text) <> 0 Then
                    Grabar()
                    ' Grabar leaves 0 in TxtIdODetalle when the insert fails, so the grid row is
                    ' left untouched.
                    If Val(TxtIdODetalle.Text) = 0 Then
                        Exit Sub
                    End If

                    ' Only the in-memory row is updated; the database is not read again. For
                    ' example, with Cantidad 100 and CantPedido 40, saving 5 × 12 makes CantPedido
                    ' 100 and CantSaldoPedido 0. Totals and the other balance columns keep their
                    ' loaded values.
                    DGVBuscar.Item("CantPedido", DGVBuscar.CurrentCell.RowIndex).Value = DGVBuscar.Item("CantPedido", DGVBuscar.CurrentCell.RowIndex).Value + (CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text))
                    DGVBuscar.Item("CantSaldoPedido", DGVBuscar.CurrentCell.RowIndex).Value = DGVBuscar.Item("Cantidad", DGVBuscar.CurrentCell.RowIndex).Value - DGVBuscar.Item("CantPedido", DGVBuscar.CurrentCell.RowIndex).Value

                    ' Actualiza_Estados is given the "O.Compra" label and the new detail id.
                    Actualiza_Estados("O.Compra", CLng(Val(TxtIdODetalle.Text)))

                    PanelGrabar.Enabled = False
                    ' The filter is applied again, so that under "Positivo" a row whose balance
                    ' fell below 1 drops out of view.
                    Buscar()
                Else
                    MsgBox("Debe especificar cantidad.")
                End If
            End If
        End If
    End Sub

    Private Sub Grabar()

        Try

            Abre_Coneccion(False)

            ' Always inserts a new line. @IdODetalle, @IdSDetalle and @IdSCotDetalle are sent as
            ' 0, and the new id comes back in @IdODetalleAct.
            Dim cmd As New SqlCommand("TORVEREX_compocdetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim par1 As New SqlParameter("@IdODetalle", SqlDbType.BigInt)
            par1.Value = 0
            cmd.Parameters.Add(par1)

            Dim par2 As New SqlParameter("@idocabeza", SqlDbType.BigInt)
            par2.Value = Val(TxtIdOCabeza.Text)
            cmd.Parameters.Add(par2)

            Dim par3 As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            par3.Value = TxtIdRec.Text
            cmd.Parameters.Add(par3)

            Dim par4 As New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            par4.Value = TxtUniEmbalaje.Text
            cmd.Parameters.Add(par4)

            Dim par5 As New SqlParameter("@factor", SqlDbType.Money)
            par5.Value = TxtFactor.Text
            cmd.Parameters.Add(par5)

            Dim par6 As New SqlParameter("@cantidad", SqlDbType.Money)
            par6.Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add(par6)

            Dim par6b As New SqlParameter("@PrecioPesos", SqlDbType.Money)
            ' The price is converted with the exchange value received on Load. For example, a
            ' price of 10 with TxtCambio 950 stores 9500, so TxtCambio must hold a number.
            par6b.Value = CDbl(TxtPrecio.Text) * CDbl(TxtCambio.Text)
            cmd.Parameters.Add(par6b)

            Dim par7 As New SqlParameter("@precio", SqlDbType.Money)
            par7.Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add(par7)

            Dim par8 As New SqlParameter("@descdet", SqlDbType.Money)
            par8.Value = CDbl(TxtDescDet.Text)
            cmd.Parameters.Add(par8)

            Dim par9 As New SqlParameter("@subtot", SqlDbType.Money)
            par9.Value = CDbl(TxtSubTot.Text)
            cmd.Parameters.Add(par9)

            ' For variable-length parameters with a Size, longer text is cut to that size. Here,
            ' notes over 60 characters are stored cut.
            Dim par10 As New SqlParameter("@notas", SqlDbType.VarChar, 60)
            par10.Value = TxtNotas.Text
            cmd.Parameters.Add(par10)

            Dim par11 As New SqlParameter("@EstadoLinea", SqlDbType.VarChar, 20)
            par11.Value = aEstadoLinea(0)
            cmd.Parameters.Add(par11)

            Dim par12 As New SqlParameter("@IdSDetalle", SqlDbType.BigInt)
            par12.Value = 0
            cmd.Parameters.Add(par12)

            Dim par13 As New SqlParameter("@IdSCotDetalle", SqlDbType.BigInt)
            par13.Value = 0
            cmd.Parameters.Add(par13)

            Dim param16 As New SqlParameter("@CodArea", SqlDbType.VarChar, 15)
            param16.Value = txtCodArea.Text
            cmd.Parameters.Add(param16)

            Dim param17 As New SqlParameter("@NomArea", SqlDbType.VarChar, 50)
            param17.Value = txtNomArea.Text
            cmd.Parameters.Add(param17)

            Dim param18 As New SqlParameter("@CodPartida", SqlDbType.VarChar, 20)
            param18.Value = txtCodPartida.Text
            cmd.Parameters.Add(param18)

            Dim param19 As New SqlParameter("@NomPartida", SqlDbType.VarChar, 100)
            param19.Value = txtNomPartida.Text
            cmd.Parameters.Add(param19)

            Dim par15 As New SqlParameter("@IdODetalleAct", SqlDbType.BigInt)
            par15.Direction = ParameterDirection.Output
            cmd.Parameters.Add(par15)

            cmd.ExecuteReader()

            Cierra_Coneccion()

            ' The output parameter carries the id of the inserted detail line. ButtonGrabar reads
            ' it from TxtIdODetalle.
            TxtIdODetalle.Text = par15.Value

        Catch ex As Exception
            ' Any failure sets the id to 0, which ButtonGrabar treats as nothing saved.
            TxtIdODetalle.Text = 0
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click

        Dim NewForm As New FormBUniEmbalaje

        ' The lookup dialog returns its choice through these shared VELTEVIK_ variables. They are reset
        ' first so a closed dialog is told apart from a choice, not taken for stale values.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        ' Passes the resource id through the shared key variable, overwriting the value Load read.
        ' This form already copied that value into wIdPpto, so it is not affected.
        VELTEVIK_LlaveActual = TxtIdRec.Text

        VELTEVIK_AccionActual = "Seleccionar"
        NewForm.ShowDialog()

        ' Closing the lookup without a choice leaves the factor at 0 and keeps the current values.
        If VELTEVIK_varnum1 = 0 Then Exit Sub
        ' The old factor is kept before it is overwritten, because the quantity conversion below
        ' needs both factors.
        Dim wFactorAnt As Double = CDbl(TxtFactor.Text)
        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        TxtFactor.Text = VELTEVIK_varnum1

        ' Converts TxtCantidad from the previous factor to the new packaging unit and rounds up.
        ' For example, 50 with factor 1 becomes 50 / 12 = 4.17, then 5.00. A zero quantity is left
        ' untouched.
        If CDbl(TxtCantidad.Text) <> 0 Then
            TxtCantidad.Text = CDbl(TxtCantidad.Text) * wFactorAnt / CDbl(TxtFactor.Text)
            If CDbl(TxtCantidad.Text) - Math.Round(CDbl(TxtCantidad.Text), 0) > 0 And CDbl(TxtCantidad.Text) - Math.Round(CDbl(TxtCantidad.Text), 0) < 0.5 Then
                TxtCantidad.Text = (Math.Round(CDbl(TxtCantidad.Text) + 1, 0)).ToString("N2")
            Else
                TxtCantidad.Text = (Math.Round(CDbl(TxtCantidad.Text), 0, MidpointRounding.AwayFromZero)).ToString("N2")
            End If
            Calcula()
        End If

    End Sub

    ''' <summary>
    ''' Class lookup. The dialog returns code and name in VELTEVIK_varstr1 and VELTEVIK_varstr2.
    ''' </summary>
    Private Sub ButtonAyudaClaseB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClaseB.Click

        Dim NewForm As New FormERecursosClase

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar1"
        NewForm.ShowDialog()

        ' Both fields are copied even when the dialog returns nothing, which clears the class
        ' filter. The grid is not filtered again until Buscar runs.
        TxtClaseB.Text = VELTEVIK_varstr1
        TxtNombreClaseB.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonInfRecxActiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfRecxActiv.Click

        ' Needs only a current cell. The report's budget id and class come from that grid row.
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If

        Dim cr As New ReportDocument
        Dim form As New FormInformes

        cr.Load(VELTEVIK_RutaInformes & "\Inf_PptoRecursosActiv.rpt")

        cr.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim tbl As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        For Each tbl In cr.Database.Tables

            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave

            myTableLogonInfo = tbl.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            tbl.ApplyLogOnInfo(myTableLogonInfo)
            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name

        Next

        cr.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        cr.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        cr.SetParameterValue("@IdPpto", DGVBuscar.Item("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value)
        cr.SetParameterValue("@Clase", DGVBuscar.Item("Clase", DGVBuscar.CurrentCell.RowIndex).Value)

        form.CrystalReportViewer1.ReportSource = cr
        form.ShowDialog()

    End Sub

    Private Sub ButtonRecursos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecursos.Click

        Dim NewForm As New FormERecursos

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' Sends the resource to the editing form through the shared globals. The grid is
                ' not reloaded afterwards, so changes made there show only after the form is
                ' reopened.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                NewForm.ShowDialog()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If

    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub

    Private Sub TxtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecio.LostFocus
        ' Editing the net price zeroes the tax-inclusive price, so Calcula derives it again from
        ' the new net price. The other focus handlers keep it, so an edited tax-inclusive price
        ' drives TxtPrecio instead.
        TxtPrecioMonedaImp.Text = 0
        Calcula()
    End Sub

    Private Sub TxtDescDet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescDet.LostFocus
        Calcula()
    End Sub

    Private Sub TxtPrecioMonedaImp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioMonedaImp.LostFocus
        Calcula()
    End Sub

    Private Sub Calcula()

        Try

            ' Empty text becomes 0 so the CDbl conversions below do not fail.
            If TxtCantidad.Text.Trim = "" Then
                TxtCantidad.Text = 0
            End If

            If TxtPrecioMonedaImp.Text.Trim = "" Then
                TxtPrecioMonedaImp.Text = 0
            End If

            ' Direction depends on TxtPrecioMonedaImp. When it is zero, it is computed from
            ' TxtPrecio by calling MontoConIGV with 1. Otherwise, TxtPrecio is computed from it by
            ' calling MontoConIGV with 2.
            If CDbl(TxtPrecioMonedaImp.Text) = 0 Then
                TxtPrecioMonedaImp.Text = MontoConIGV(TxtPrecio.Text, 0, 1, 0)
            Else
                TxtPrecio.Text = MontoConIGV(TxtPrecioMonedaImp.Text, 0, 2, 0)
            End If

            ' Subtotal is quantity × price less the percentage discount. For example, 5 × 12 with
            ' discount 10 gives 60 − 6 = 54.00.
            TxtSubTot.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) - CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100).ToString("N2")

            TxtSubTotalImp.Text = MontoConIGV(TxtSubTot.Text, 0, 1, 0).ToString("N2")


        Catch ex As Exception
            ' Non-numeric text in any field ends up here. Fields already assigned before the
            ' failure keep their new values.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonSR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSR.Click
        Dim NewForm As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                ' The SR, OC and Doc buttons open the same dialog for the selected resource. They
                ' differ only in the code placed in VELTEVIK_LlaveActual2: "SR", "OC" or "DT".
                VELTEVIK_LlaveActual2 = "SR"
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                NewForm.ShowDialog()
            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If
    End Sub

    Private Sub DGVareaPartida_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVareaPartida.CellDoubleClick
        If Not IsNothing(DGVareaPartida.CurrentCell) Then
            If DGVareaPartida.CurrentCell.Selected = True Then
                ' Lets the user choose one area and partida when the lookup returned several rows,
                ' or replace the one filled in automatically.
                txtCodArea.Text = DGVareaPartida.Item("CodigoArea", DGVareaPartida.CurrentCell.RowIndex).Value
                txtCodPartida.Text = DGVareaPartida.Item("Partida", DGVareaPartida.CurrentCell.RowIndex).Value
                txtNomArea.Text = DGVareaPartida.Item("nombreArea", DGVareaPartida.CurrentCell.RowIndex).Value
                txtNomPartida.Text = DGVareaPartida.Item("NombrePar", DGVareaPartida.CurrentCell.RowIndex).Value
            End If
        End If
    End Sub

    Private Sub ButtonOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOC.Click
        Dim NewForm As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "OC"
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                NewForm.ShowDialog()
            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If

    End Sub

    Private Sub ButtonDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoc.Click
        Dim NewForm As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "DT"
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                NewForm.ShowDialog()
            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim NewForm As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBRecursosPresupuestoOCMult"
        ' Opened non-modally. VELTEVIK_LlaveActual names this form for the help screen.
        NewForm.Show()

    End Sub

End Class
