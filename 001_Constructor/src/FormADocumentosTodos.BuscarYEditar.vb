' Loads approval lists for several kinds of documents into the DGVBuscar grid. It also opens the
' matching edit dialog for the selected row and then reloads that list. Each Buscar/llenar method
' opens the shared connection and runs one stored procedure with the VELTEVIK_ client, company and
' user values, plus the work and the xdesde/xhasta range in most of them. It binds the result to
' the grid. When KeyBuscar is non-zero, it moves to and scrolls to the row whose id column equals
' it. Each Editar method copies the selected row's keys into the shared VELTEVIK_ globals and
' KeyBuscar before ShowDialog, so the reload that follows lands back on the edited row. Option
' Compare Text makes every string = and <> in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormADocumentosTodos
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the grid with SR documents. The SQL arguments are positional, so the order of named
    ''' parameters and '' literals in the string must match the procedure's parameter order, and the
    ''' two '' literals pass empty strings in their slots.
    ''' </summary>
    Private Sub llenar_sr()
        ' The connection is closed only after the Try block. Because the Catch swallows every
        ' exception, the close is still reached when Fill fails.
        Abre_Coneccion(False)
        Dim sql As String
        sql = "exec TORVEREX_CompSRCabeza_Aprobar @Cliente,@Empresa"
        sql = sql & ",@Obra"
        sql = sql & ",@Desde"
        sql = sql & ",@Hasta"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",@Usuario"

        Dim da As New SqlDataAdapter(sql, Conn)
        ' If(x, "") turns Nothing into "", so no parameter is added with a Nothing value, which
        ' ADO.NET would treat as not supplied.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' IIf evaluates both branches and returns Object. Under Option Compare Text, Nothing <> ""
        ' is False, so an unset value also becomes "": Nothing gives "", and "A1" gives "A1".
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            ' If Fill throws, the MsgBox shows the full exception text and bs.DataSource is never
            ' assigned, so the grid below is bound to Nothing and appears empty.
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        ' The grid is bound straight to the table first. It is rebound through bs only when a key
        ' has to be located, so that the grid's current row follows bs.Position.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            ' Find returns -1 when no row has that id, for example when the edited record no
            ' longer appears in the approval list.
            Dim index As Integer = bs.Find("IdSCabeza", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            ' The guard is needed because -1 is not a valid FirstDisplayedScrollingRowIndex, so
            ' the grid is scrolled only for a row that was actually found.
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
    End Sub


    ''' <summary>
    ''' Same flow as llenar_sr for SC documents, with the rows located by IdSCotCabeza.
    ''' </summary>
    Private Sub Buscar_sc()
        Abre_Coneccion(False)
        Dim sql As String
        sql = "exec TORVEREX_CompSCCabeza_Aprobar @Cliente,@Empresa"
        sql = sql & ",@Obra"
        sql = sql & ",@Desde"
        sql = sql & ",@Hasta"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",@Usuario"

        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("IdSCotCabeza", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
    End Sub

    Private Sub Buscar_CompDoc()
        Abre_Coneccion(False)
        Dim sql As String
        sql = "exec TORVEREX_CompDocCabeza_Aprobar @Cliente,@Empresa,''"
        sql = sql & ",@Obra"
        sql = sql & ",@Desde"
        sql = sql & ",@Hasta"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",''"
        ' VB converts the Integer 0 to "0" during the concatenation, so this appends ",0".
        sql = sql & "," & 0
        sql = sql & ",@Usuario"

        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Same flow for EP documents, with the rows located by IdEpcabeza.
    ''' </summary>
    Private Sub Buscar_Ep()
        Abre_Coneccion(False)
        Dim sql As String
        sql = "exec TORVEREX_epCabeza_Aprobar @Cliente,@Empresa"
        sql = sql & ",@Obra"
        sql = sql & ",@Desde"
        sql = sql & ",@Hasta"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",@Usuario"

        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("IdEpcabeza", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Same flow for EP assignments, located by IdEpAdmin, with a longer command timeout.
    ''' </summary>
    Private Sub Buscar_AsigEP()
        Abre_Coneccion(False)
        Dim sql As String
        sql = "exec TORVEREX_epAdminCabeza_Aprobar @Cliente,@Empresa"
        sql = sql & ",@Obra"
        sql = sql & ",@Desde"
        sql = sql & ",@Hasta"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",@Usuario"

        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' CommandTimeout is in seconds and replaces the default of 30. It has to be set before
        ' Fill, because that is when the command runs.
        da.SelectCommand.CommandTimeout = 1000
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("IdEpAdmin", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Same flow for warehouse exits, located by IdBCabeza, also with the longer timeout.
    ''' </summary>
    Private Sub Buscar_SalBod()
        Abre_Coneccion(False)
        Dim sql As String
        ' There is no EXEC keyword here. SQL Server still runs the name as a procedure call
        ' because it is the first statement of the batch, so anything placed before it would need
        ' EXEC.
        sql = "TORVEREX_BodegaSalida_Aprobar @Cliente,@Empresa"
        sql = sql & ",@Obra"
        sql = sql & ",@Desde"
        sql = sql & ",@Hasta"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",@Usuario"

        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        da.SelectCommand.CommandTimeout = 1000
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("IdBCabeza", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Same query pattern for machinery settlements, located by IdMaq. Unlike the methods above, a
    ''' failure is not reported with a MsgBox here.
    ''' </summary>
    Private Sub Buscar_liqMaquinaria()
        Abre_Coneccion(False)
        Dim sql As String
        sql = "exec TORVEREX_MaqLiquidacion_Aprobar @Cliente,@Empresa"
        sql = sql & ",@Obra"
        sql = sql & ",@Desde"
        sql = sql & ",@Hasta"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",@Usuario"

        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(xdesde <> "", xdesde, ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(xhasta <> "", xhasta, ""))
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' Fill has no Catch here, so a query error propagates to the caller.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Finally
            Cierra_Coneccion()
        End Try

        ' This line is reached only when Fill succeeded, so the grid is never rebound to an empty
        ' source after an error.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("IdMaq", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid with accounting book headers. Only the year of VELTEVIK_Fecha is sent, and
    ''' the work and date-range values are not passed.
    ''' </summary>
    Private Sub Buscar_libCont()
        Abre_Coneccion(False)
        Dim sql As String
        ' Str gives a positive number a leading space, which SQL ignores, so the year goes in as a
        ' plain numeric argument.
        sql = "exec TORVEREX_contlibrocabeza_Aprobar @Cliente,@Empresa" & ",''," & Str(Year(VELTEVIK_Fecha))
        sql = sql & ",0"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",0"
        sql = sql & ",''"
        sql = sql & ",''"
        sql = sql & ",@Usuario"

        ' Only three parameters are needed, because the other arguments are literals written into
        ' the string.
        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Usuario", If(VELTEVIK_Usuario, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' Finally closes the connection even when Fill throws. The exception then leaves the
        ' method before the grid is touched, so the grid keeps its previous rows.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Finally
            Cierra_Coneccion()
        End Try

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 Then
            Dim index As Integer = bs.Find("IdLibroCabeza", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Opens the OC edit dialog for the selected row and then reloads the OC list. It does nothing
    ''' unless a current cell exists and is selected.
    ''' </summary>
    Private Sub Editar_oc()
        ' The dialog is created before the selection checks, so it is built even when nothing is
        ' selected.
        Dim Form As New FormECompraOC
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                ' The id is read from the current row by column name. A grid without an IdOCabeza
                ' column would throw here.
                VELTEVIK_LlaveActual = DGVBuscar("IdOCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdOCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                ' ShowDialog blocks until the dialog closes, so the reload below runs only
                ' afterwards, with KeyBuscar already set.
                Form.ShowDialog()
                Buscar_OC()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the starting-item dialog and passes it five values taken from the selected row.
    ''' </summary>
    Private Sub Editar_IP()
        Dim Form As New FormEInicioPartida
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value
                ' KeyBuscar comes from IdPar, whereas VELTEVIK_LlaveActual comes from IdPpto.
                KeyBuscar = DGVBuscar("IdPar", DGVBuscar.CurrentCell.RowIndex).Value
                ' The extra keys go into VELTEVIK_LlaveActual2 to 4 before the dialog opens, so
                ' all of them are in place when it starts.
                VELTEVIK_LlaveActual2 = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVBuscar("CodigoArea", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = DGVBuscar("IdDet", DGVBuscar.CurrentCell.RowIndex).Value
                Form.ShowDialog()
                Llenar_IP()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits an SR row and then reloads through llenar_sr, which finds the row again by IdSCabeza.
    ''' </summary>
    Private Sub Editar_SR()
        Dim Form As New FormECompraSR
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdSCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdSCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                Form.ShowDialog()
                llenar_sr()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits an SC row. The id written to KeyBuscar uses the same column that Buscar_sc searches,
    ''' so the reload lands back on this row.
    ''' </summary>
    Private Sub Editar_SC()
        Dim Form As New FormECompraSC
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdSCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdSCotCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                Form.ShowDialog()
                Buscar_sc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits a purchase document, choosing between two dialogs by VELTEVIK_Pais. The document type
    ''' goes into VELTEVIK_LlaveActual2.
    ''' </summary>
    Private Sub Editar_DocComp()
        ' Both branches of the next statement replace this new Form, so it is never shown.
        Dim Form As New Form
        ' The comparison is case-insensitive; any country other than CHILE opens FormECompraDocM.
        ' VELTEVIK_Pais must not be Nothing, or ToUpper throws.
        If VELTEVIK_Pais.ToUpper <> "CHILE" Then Form = FormECompraDocM Else Form = FormECompraDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                Form.ShowDialog()
                Buscar_CompDoc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits an EP row and also passes that row's IdEpAdmin in VELTEVIK_LlaveActual2.
    ''' </summary>
    Private Sub Editar_EP()
        Dim Form As New FormEEPago
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdEpcabeza", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVBuscar("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdEpcabeza", DGVBuscar.CurrentCell.RowIndex).Value
                Form.ShowDialog()
                Buscar_Ep()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits an EP assignment row and then reloads through Buscar_AsigEP, which locates it by
    ''' IdEpAdmin.
    ''' </summary>
    Private Sub Editar_AsigEP()
        Dim Form As New FormEEPAsignacion
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                Form.ShowDialog()
                Buscar_AsigEP()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits a warehouse exit row and passes the row's TipoBod in VELTEVIK_LlaveActual2.
    ''' </summary>
    Private Sub Editar_SalBod()
        Dim Form As New FormEBodSalida
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = DGVBuscar("TipoBod", DGVBuscar.CurrentCell.RowIndex).Value
                ' Cleared so a value left in VELTEVIK_LlaveActual3 by another edit does not reach this
                ' dialog.
                VELTEVIK_LlaveActual3 = ""
                KeyBuscar = DGVBuscar("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                Form.ShowDialog()
                Buscar_SalBod()
            End If
        End If
    End Sub


End Class
