' Lists the resources of one budget, lets the user filter them, mark rows, change one unit price
' or push prices in bulk, print reports, and return a chosen resource to the calling form. Llenar
' runs a stored procedure and copies its rows into a DataTable. That table is wrapped by the
' miVista DataView bound to DGVBuscar. Buscar only re-filters that view in memory, while Llenar
' queries the database again. Values reach and leave the dialogs through shared VELTEVIK_ globals,
' which are set before ShowDialog and read after it returns. Option Compare Text makes every
' string "=" here, such as ="X" and ="Ver", case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormEPresupuestoRecursos
    Public wIdPpto As String
    Public wtipocalc As Integer
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Resource code that Llenar and Buscar scroll back to after reloading or filtering; an empty
    ''' string means no scrolling. CambioPrecio and ButtonVerRecurso set it.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' View over the table from the last Llenar. Buscar and Actualiza_Precio_Masivo read it, so
    ''' Llenar must run before either of them.
    ''' </summary>
    Private miVista As DataView

    Private Sub FormEPresupuestoRecursos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormEPresupuestoRecursos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormEPresupuestoRecursos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller must set VELTEVIK_AccionActual and VELTEVIK_LlaveActual (the budget id) before showing
        ' this form.
        MOD_AccionActual = VELTEVIK_AccionActual
        wIdPpto = VELTEVIK_LlaveActual
        wtipocalc = 0
        KeyBuscar = ""
        ' Inicia_campos must run after MOD_AccionActual is set, because it reads it to choose the
        ' buttons. It must also run before Llenar, because Llenar sends the filter controls it
        ' initialises.
        Inicia_campos()
        Inicia_Usuario()
        If wtipocalc = 1 Then
            wtipocalc = 0
            Actualiza_Recursos_PresupuestoSolo(wIdPpto)
        End If
        Llenar()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Llenar()
    End Sub

    Private Sub ButtonCambioPrecio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambioPrecio.Click
        CambioPrecio()
    End Sub


    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Selec_Recurso()
    End Sub
    ''' <summary>
    ''' Toggles the "X" mark in the Sel column of the current row. Rows marked this way are the ones
    ''' Actualiza_Precio_Masivo updates.
    ''' </summary>
    Private Sub Selec_Recurso()
        If DGVBuscar("Sel", DGVBuscar.CurrentCell.RowIndex).Value = "X" Then
            DGVBuscar("Sel", DGVBuscar.CurrentCell.RowIndex).Value = ""
        Else
            DGVBuscar("Sel", DGVBuscar.CurrentCell.RowIndex).Value = "X"
        End If

    End Sub
    ''' <summary>
    ''' Passes the budget id, resource code and current unit price to the price dialog through
    ''' VELTEVIK_LlaveActual, LlaveActual2 and LlaveActual3. It needs a current, selected cell.
    ''' </summary>
    Private Sub CambioPrecio()
        Dim ofrm As New FormEPresupuestoRecursosCambioPrec
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_LlaveActual = wIdPpto
                VELTEVIK_LlaveActual2 = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVBuscar("PUnitario", DGVBuscar.CurrentCell.RowIndex).Value
                ofrm.ShowDialog()
                ' Writes back whatever VELTEVIK_LlaveActual3 holds when the dialog closes. Only the
                ' grid cell changes; the total column and the other rows keep the values they were
                ' loaded with.
                DGVBuscar("PUnitario", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_LlaveActual3
                ' Re-applies the filter in memory without querying again and scrolls back to the
                ' resource just edited through KeyBuscar.
                Buscar()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid from the database: it runs the stored procedure with the budget and the
    ''' current filter controls, then builds a new table and view from the result.
    ''' </summary>
    Private Sub Llenar()
        Abre_Coneccion(False)
        Dim mstr As String

        mstr = "exec TORVEREX_obrapresupanalisis_VerRecursos4 @cliente,@empresa,@idppto,@tipocalc,@idrec,@nombre,@clase,@nombreclase,@constock,@tipocosto,@fechaact,@actudesde"

        Dim cmd As New SqlCommand(mstr, Conn)
        cmd.CommandTimeout = 5000
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@idppto", wIdPpto)
        cmd.Parameters.AddWithValue("@tipocalc", wtipocalc)
        ' The IIf yields the same text in both branches, so an empty box is sent as an empty
        ' string, not as DBNull.
        cmd.Parameters.AddWithValue("@idrec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        cmd.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        cmd.Parameters.AddWithValue("@clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        cmd.Parameters.AddWithValue("@nombreclase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        cmd.Parameters.AddWithValue("@constock", IIf(ComboConStock.Text <> "", ComboConStock.Text, ""))
        cmd.Parameters.AddWithValue("@tipocosto", IIf(ComboTipoCosto.Text <> "", ComboTipoCosto.Text, ""))
        ' CStr of a Date is never empty, so @fechaact always carries the picker's date as text in
        ' the current culture's format.
        cmd.Parameters.AddWithValue("@fechaact", IIf(CStr(DTPFechaAct.Value) <> "", CStr(DTPFechaAct.Value), ""))
        cmd.Parameters.AddWithValue("@actudesde", IIf(ComboBoxActuDesde.Text <> "", ComboBoxActuDesde.Text, ""))
        Dim dr As SqlDataReader = cmd.ExecuteReader
        Dim miTabla As New DataTable("tabla")
        miTabla.Columns.Add("idPpto", GetType(Long))
        miTabla.Columns.Add("NroPpto", GetType(Long))
        miTabla.Columns.Add("NombrePpto", GetType(String))
        miTabla.Columns.Add("idrec", GetType(String))
        miTabla.Columns.Add("nombre", GetType(String))
        miTabla.Columns.Add("unidad", GetType(String))
        miTabla.Columns.Add("cantidad", GetType(Double))
        miTabla.Columns.Add("punitario", GetType(Double))
        miTabla.Columns.Add("vunitario", GetType(Double))
        miTabla.Columns.Add("PUCompra", GetType(Double))
        miTabla.Columns.Add("Sel", GetType(String))
        miTabla.Columns.Add("fechaact", GetType(Date))
        miTabla.Columns.Add("Clase", GetType(String))
        miTabla.Columns.Add("nombreclase", GetType(String))
        miTabla.Columns.Add("tipocosto", GetType(String))
        miTabla.Columns.Add("constock", GetType(String))

        While dr.Read
            Try
                ' Pre-marks Sel with "X" when the purchase price is nonzero and differs from the
                ' budget unit price. For example, PUCompra 0 gives blank, 12.5 against 12.5 gives
                ' blank, and 13 against 12.5 gives "X". Because Or does not short-circuit, both
                ' sides are always evaluated.
                If dr("PUCompra") = 0 Or Val(dr("PUCompra")) = Val(dr("punitario")) Then
                    miTabla.Rows.Add(dr("idPpto"), dr("NroPpto"), dr("NombrePpto"), dr("idrec"), dr("nombre"), dr("unidad"), dr("cantidad"), dr("punitario"), dr("vunitario"), dr("PUCompra"), " ", dr("fechaact"), dr("Clase"), dr("nombreclase"), dr("tipocosto"), dr("constock"))
                Else
                    miTabla.Rows.Add(dr("idPpto"), dr("NroPpto"), dr("NombrePpto"), dr("idrec"), dr("nombre"), dr("unidad"), dr("cantidad"), dr("punitario"), dr("vunitario"), dr("PUCompra"), "X", dr("fechaact"), dr("Clase"), dr("nombreclase"), dr("tipocosto"), dr("constock"))
                End If
            Catch ex As System.Exception
                ' A row that throws while being copied is reported and left out of the table; the
                ' loop goes on with the next row.
                MsgBox(ex.ToString)
            End Try
        End While

        Try
            ' A new view replaces the old one, so any earlier RowFilter and any Sel marks the user
            ' toggled are dropped on every reload.
            miVista = New DataView(miTabla)
            DGVBuscar.DataSource = miVista
            If KeyBuscar <> "" Then
                ' DataView.Find searches only by the sort key, so the view is sorted on IdRec
                ' first; Find returns -1 when the code is absent. The sort also changes the order
                ' of the grid rows.
                miVista.Sort = "IdRec"
                If miVista.Find(KeyBuscar) >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = miVista.Find(KeyBuscar)
                End If
            End If
            dr.Close()
        Catch ex As System.Exception
            MsgBox(ex.ToString())
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Filters the already loaded rows with a DataView RowFilter instead of calling the database.
    ''' Only rows returned by the last Llenar can ever appear.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim mstr As String
        ' Single quotes in the text boxes are doubled so they stay inside the filter's string
        ' literal. An empty box gives like '%%', which matches any non-null value.
        mstr = "IdRec like '%" & (IIf(TxtIdRec.Text <> "", TxtIdRec.Text.Replace("'", "''"), "")) & ("%'")
        mstr = mstr + " and Nombre like '%" & (IIf(TxtNombre.Text <> "", TxtNombre.Text.Replace("'", "''"), "")) & ("%'")
        mstr = mstr + " and Clase like '%" & (IIf(TxtClase.Text <> "", TxtClase.Text.Replace("'", "''"), "")) & ("%'")
        mstr = mstr + " and NombreClase like '%" & (IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text.Replace("'", "''"), "")) & ("%'")
        mstr = mstr + " and ConStock like '%" & (IIf(ComboConStock.Text <> "", ComboConStock.Text, "")) & ("%'")
        mstr = mstr + " and TipoCosto like '%" & (IIf(ComboTipoCosto.Text <> "", ComboTipoCosto.Text, "")) & ("%'")
        ' The date goes into the filter as CStr text, so rows dated after the picker's date are
        ' hidden.
        mstr = mstr + " and FechaAct <= '" + CStr(DTPFechaAct.Value) + ("'")

        miVista.RowFilter = mstr
        DGVBuscar.Refresh()
        ' As in Llenar, the view is sorted by IdRec so Find can locate KeyBuscar and scroll the
        ' grid to it.
        If KeyBuscar <> "" Then
            miVista.Sort = "IdRec"
            If miVista.Find(KeyBuscar) >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = miVista.Find(KeyBuscar)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Opens the resource list report for this budget, using the same filter values the user typed.
    ''' </summary>
    Private Sub Imprimir()
        Dim rpt As New ReportDocument
        Dim vf As New FormInformes
        Dim dbconnection As New ConnectionInfo

        rpt.Load(VELTEVIK_RutaInformes + "\Lis_RecursosPresupuesto.rpt")
        rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        ' Every report table gets the configured server, database and credentials. Its location is
        ' rewritten as database.dbo.table, so the report reads from the database set in the
        ' globals rather than the one saved in the file.
        For Each tb As Table In rpt.Database.Tables
            With dbconnection
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim tbLog As TableLogOnInfo = tb.LogOnInfo
            tbLog.ConnectionInfo = dbconnection
            tb.ApplyLogOnInfo(tbLog)
            tb.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tb.Location = VELTEVIK_Conn_bdatos + ".dbo." + tb.Name

        Next
        ' Parameter names must match those defined in the report; @Vigente and @SaldoPedido are
        ' always sent empty.
        rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        rpt.SetParameterValue("@IdPpto", wIdPpto)
        rpt.SetParameterValue("@idrec", TxtIdRec.Text)
        rpt.SetParameterValue("@nombre", TxtNombre.Text)
        rpt.SetParameterValue("@clase", TxtClase.Text)
        rpt.SetParameterValue("@Nombreclase", TxtNombreClase.Text)
        rpt.SetParameterValue("@constock", ComboConStock.Text)
        rpt.SetParameterValue("@Vigente", "")
        rpt.SetParameterValue("@tipocosto", ComboTipoCosto.Text)
        rpt.SetParameterValue("@FechaAct", DTPFechaAct.Value)
        rpt.SetParameterValue("@SaldoPedido", "")

        vf.CrystalReportViewer1.ReportSource = rpt
        ' The report is shown modally and is closed and disposed only after the viewer closes.
        vf.ShowDialog()
        rpt.Close()
        rpt.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the text filters, sets the date filter to VELTEVIK_Fecha, and fills the combos. Items
    ''' are added on every call, so it is meant to run once, from Load.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""

        DTPFechaAct.Value = VELTEVIK_Fecha


        ' Index 0 is an empty entry, so "no filter" is the default for stock, and likewise for
        ' cost type below.
        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ComboBoxActuDesde.Items.Add("Obra")
        ComboBoxActuDesde.Items.Add("Empresa")
        ComboBoxActuDesde.SelectedIndex = 0

        ComboTipoCosto.Items.Add("")
        ' The six entries of aTipoCosto, from 0 to 5, become the cost-type choices.
        ComboTipoCosto.Items.Add(aTipoCosto(0))
        ComboTipoCosto.Items.Add(aTipoCosto(1))
        ComboTipoCosto.Items.Add(aTipoCosto(2))
        ComboTipoCosto.Items.Add(aTipoCosto(3))
        ComboTipoCosto.Items.Add(aTipoCosto(4))
        ComboTipoCosto.Items.Add(aTipoCosto(5))
        ComboTipoCosto.SelectedIndex = 0

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' "Ver" is price-editing mode, which shows the price buttons and hides Seleccionar; any
        ' other action is selection mode.
        If MOD_AccionActual = "Ver" Then
            ButtonCambioPrecio.Visible = True
            ButtonCambioPrecioMasivo.Visible = True
            ButtonSeleccionar.Visible = False
        Else
            ButtonCambioPrecio.Visible = False
            ButtonCambioPrecioMasivo.Visible = False
            ButtonSeleccionar.Visible = True
        End If

    End Sub
    Private Sub Inicia_Usuario()
        '        Nivel de Acceso:
        '0=sin acceso
        '1=lectura
        '2=creacion
        '3=edición
        '4=eliminación
        'Si no tiene permiso de cambio de precios se desactiva el botón
        If Valida_Usuario("C1", 3) = False Then
            ButtonCambioPrecio.Enabled = False
            ButtonCambioPrecioMasivo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' In selection mode this returns the current row to the caller and closes the form; with no
    ''' selected cell it only shows a message.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' The chosen code, name and unit go back to the calling form through
                ' VELTEVIK_varstr1..3 before the form closes.
                VELTEVIK_varstr1 = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr2 = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr3 = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                Me.Close()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim ofrm As New FormERecursosClase
        ' Cleared first so values left from earlier use of these globals end up in the boxes only
        ' if the dialog writes new ones.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' Overwrites the shared action global. This form already copied its own action into
        ' MOD_AccionActual at load, so it is not affected.
        VELTEVIK_AccionActual = "Seleccionar1"
        ofrm.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1
        TxtNombreClase.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonActualizarPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizarPpto.Click
        ' Val turns the text id into a number for the recalculation; the following Llenar then
        ' shows the recalculated figures.
        Recalcula_Presupuesto(Val(wIdPpto))
        Llenar()
    End Sub

    ''' <summary>
    ''' Prints the activities report for the budget and class of the current grid row. Only a
    ''' missing current cell is rejected.
    ''' </summary>
    Private Sub ButtonInfRecxActiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfRecxActiv.Click
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim rpt As New ReportDocument
        Dim vf As New FormInformes
        Dim dbconnection As New ConnectionInfo

        rpt.Load(VELTEVIK_RutaInformes + "\Inf_PptoRecursosActiv.rpt")
        rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        For Each tb As Table In rpt.Database.Tables
            With dbconnection
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim tbLog As TableLogOnInfo = tb.LogOnInfo
            tbLog.ConnectionInfo = dbconnection
            tb.ApplyLogOnInfo(tbLog)
            tb.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tb.Location = VELTEVIK_Conn_bdatos + ".dbo." + tb.Name

        Next
        rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        rpt.SetParameterValue("@IdPpto", DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value)
        rpt.SetParameterValue("@Clase", DGVBuscar("Clase", DGVBuscar.CurrentCell.RowIndex).Value)

        vf.CrystalReportViewer1.ReportSource = rpt
        vf.ShowDialog()
        rpt.Close()
        rpt.Dispose()


    End Sub

    ''' <summary>
    ''' After the bulk update, Llenar reloads the grid so the new prices show and the Sel marks are
    ''' recomputed.
    ''' </summary>
    Private Sub ButtonCambioPrecioMasivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambioPrecioMasivo.Click
        Actualiza_Precio_Masivo()
        Llenar()
    End Sub
    Private Sub Actualiza_Precio_Masivo()
        Try
            Abre_Coneccion(False)

            Dim cmd As SqlCommand
            Dim par1 As SqlParameter
            Dim par2 As SqlParameter
            Dim par3 As SqlParameter
            Dim par4 As SqlParameter
            Dim par5 As SqlParameter
            Dim x As Long
            For x = 0 To miVista.Count - 1
                ' With Option Compare Text, a lowercase "x" also counts as marked.
                If miVista(x).Item("sel") = "X" Then

                    cmd = New SqlCommand("TORVEREX_obrapresup_ActualizarPreciosxRec", Conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 5000

                    par1 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    par1.Value = VELTEVIK_Cliente
                    cmd.Parameters.Add(par1)
                    par2 = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    par2.Value = VELTEVIK_Empresa
                    cmd.Parameters.Add(par2)
                    par3 = New SqlParameter("@idppto", SqlDbType.BigInt)
                    ' wIdPpto is text; SqlClient converts it to BigInt when the command runs, so a
                    ' non-numeric id fails there.
                    par3.Value = wIdPpto
                    cmd.Parameters.Add(par3)
                    par4 = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
                    par4.Value = miVista(x).Item("idrec")
                    cmd.Parameters.Add(par4)
                    par5 = New SqlParameter("@desviacion", SqlDbType.Money)
                    par5.Value = 99999
                    cmd.Parameters.Add(par5)
                    ' Each resource is its own call. An exception ends the loop and is reported,
                    ' and calls already made are not undone by this code.
                    cmd.ExecuteNonQuery()

                End If
            Next

            Cierra_Coneccion()
            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    Private Sub ButtonPUCompra_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPUCompra.Click
        ' The origin combo starts at index 0, so this check fails only if the user has cleared its
        ' text.
        If ComboBoxActuDesde.Text = "" Then
            MsgBox("Debe selecccionar Origen de la Actulización.")
            Exit Sub
        End If
        ' @tipocalc is 1 for this one reload only, so the procedure receives the chosen origin
        ' through @actudesde. Resetting to 0 keeps later reloads and searches on the normal mode.
        wtipocalc = 1
        Llenar()
        wtipocalc = 0
    End Sub

    Private Sub ButtonPUCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the resource editor for the current row's code. KeyBuscar is set so the next Llenar or
    ''' Buscar scrolls back to this resource, but the grid is not reloaded here.
    ''' </summary>
    Private Sub ButtonVerRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerRecurso.Click
        Dim ofrm As New FormERecursos
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                ofrm.ShowDialog()
            Else
                MsgBox("Debe seleccionar Registro.")
            End If
        Else
            MsgBox("Debe seleccionar Registro.")
        End If
    End Sub

    ''' <summary>
    ''' Opens the purchase history for the current row's resource code, passed through
    ''' VELTEVIK_LlaveActual with the action "Buscar".
    ''' </summary>
    Private Sub ButtonVerHistorial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerHistorial.Click
        Dim ofrm As New FormBCompraOCVerHist
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                ofrm.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ofrm As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEPresupuestoRecursos"
        ' Opened non-modally; VELTEVIK_LlaveActual tells the help form which screen it is for.
        ofrm.Show()
    End Sub

End Class
