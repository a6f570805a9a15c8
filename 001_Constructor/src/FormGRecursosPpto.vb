' Searches the resources of a work's budget, lists them in DGVBuscar and, for the selected row,
' shows its budgeted, requested, ordered and received totals as either quantities or values. Load
' fills the filter controls and resolves the budget id with Busca_Ppto. Buscar sends the filters
' to a stored procedure and binds the rows through a DataView. Selection and click events call
' Busca_Datos_Rec, which resolves the budget id again, runs a per-resource procedure and reads one
' AUX_RecursosPresupuesto row. Shared VELTEVIK_ globals carry client, company, work, connection
' data and the chosen key to and from the dialogs this form opens. Option Compare Text makes the =
' and <> string tests here ignore case.
Option Compare Text

Imports System.Data.SqlClient

Imports Microsoft.Office.Interop

Imports CrystalDecisions.CrystalReports.Engine

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel

Public Class FormGRecursosPpto

    ''' <summary>
    ''' Holds the budget id from Busca_Ppto, a Long stored as text. Buscar tests it against 0 and
    ''' writes it into the SQL text, and Imprimir passes it to the report. Busca_Datos_Rec declares
    ''' a local of the same name and does not use this field.
    ''' </summary>
    Public wIdPpto As String
    Public wtipocalc As Integer
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdRec of the row last sent to a document dialog. The next Buscar scrolls the grid back to
    ''' that row. An empty value means no scrolling.
    ''' </summary>
    Public KeyBuscar As String

    ''' <summary>
    ''' View over the table built by the latest Buscar, bound to DGVBuscar. Each search replaces it,
    ''' so an earlier sort does not carry over.
    ''' </summary>
    Private miVista As DataView


    Private Sub FormGRecursosPpto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Inicia_campos must run before Busca_Ppto because Busca_Ppto reads ComboTipoPto, which
    ''' Inicia_campos fills. Setting that combo's index there also raises its SelectedIndexChanged,
    ''' so Buscar already runs during load.
    ''' </summary>
    Private Sub FormGRecursosPpto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' VELTEVIK_AccionActual is a shared global that ButtonAyudaClase and the document buttons
        ' overwrite, so its value on entry is kept here first.
        MOD_AccionActual = VELTEVIK_AccionActual
        wtipocalc = 0
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        wIdPpto = Busca_Ppto(VELTEVIK_Obra)
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    ''' <summary>
    ''' Resolves the budget id again on every search, so a change in ComboTipoPto takes effect. A
    ''' result of 0 means the work-edit procedure returned no row, and the search stops with a
    ''' message.
    ''' </summary>
    Private Sub Buscar()
        wIdPpto = Busca_Ppto(VELTEVIK_Obra)
        If wIdPpto = 0 Then
            MsgBox("Obra sin Presupuesto.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Abre_Coneccion(False)

        ' The budget id and a literal 0 are concatenated into the text. The seven filter values go
        ' as parameters, followed by a trailing empty string literal.
        Dim wQuery As String = "exec TORVEREX_obrapresupanalisis_VerRecursos3 @Cliente,@Empresa," & _
            wIdPpto & "," & _
            0

        wQuery = wQuery & ",@IdRec"
        wQuery = wQuery & ",@Nombre"

        wQuery = wQuery & ",@Clase"
        wQuery = wQuery & ",@NombreClase"

        wQuery = wQuery & ",@ConStock"
        wQuery = wQuery & ",@TipoCosto"

        wQuery = wQuery & ",@FechaAct"

        wQuery = wQuery & ",''"

        Dim wComm As New SqlCommand

        ' String.Format with no arguments returns the text unchanged, as long as the text holds no
        ' braces.
        wComm.CommandText = String.Format(wQuery)
        wComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Every filter is sent as a string, and a blank control sends "".
        wComm.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        wComm.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        wComm.Parameters.AddWithValue("@Clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        wComm.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        wComm.Parameters.AddWithValue("@ConStock", IIf(ComboConStock.Text <> "", ComboConStock.Text, ""))
        wComm.Parameters.AddWithValue("@TipoCosto", IIf(ComboTipoCosto.Text <> "", ComboTipoCosto.Text, ""))
        ' CStr turns the picker's Date into text in the current culture's format, while Imprimir
        ' passes the same value as a Date.
        wComm.Parameters.AddWithValue("@FechaAct", IIf(CStr(DTPFechaAct.Value) <> "", CStr(DTPFechaAct.Value), ""))
        ' CommandTimeout is in seconds, so 15000 allows a little over four hours.
        wComm.CommandTimeout = 15000
        wComm.Connection = Conn
        Dim wReader As SqlDataReader
        wReader = wComm.ExecuteReader
        Try
            Dim DT As New DataTable("tabla")

            ' Rows are added by position, so the order of these columns must match the order of
            ' the values in the array below.
            DT.Columns.Add("idPpto", GetType(Long))
            DT.Columns.Add("NroPpto", GetType(Long))
            DT.Columns.Add("NombrePpto", GetType(String))
            DT.Columns.Add("idrec", GetType(String))
            DT.Columns.Add("nombre", GetType(String))
            DT.Columns.Add("unidad", GetType(String))
            DT.Columns.Add("punitario", GetType(Double))
            DT.Columns.Add("cantidad", GetType(Double))
            DT.Columns.Add("vunitario", GetType(Double))
            DT.Columns.Add("PUCompra", GetType(Double))
            DT.Columns.Add("Clase", GetType(String))
            DT.Columns.Add("nombreclase", GetType(String))
            DT.Columns.Add("tipocosto", GetType(String))
            DT.Columns.Add("constock", GetType(String))
            DT.Columns.Add("CantidadStock", GetType(Double))
            While wReader.Read
                ' A DBNull from the reader is stored as is, since a new DataColumn allows nulls
                ' unless told otherwise.
                DT.Rows.Add(New Object() {wReader.Item("idPpto"), wReader.Item("NroPpto"), wReader.Item("NombrePpto"), _
                                          wReader.Item("idrec"), wReader.Item("nombre"), wReader.Item("unidad"), _
                                          wReader.Item("punitario"), _
                                          wReader.Item("cantidad"), wReader.Item("vunitario"), wReader.Item("PUCompra"), _
                                          wReader.Item("Clase"), _
                                          wReader.Item("nombreclase"), _
                                          wReader.Item("tipocosto"), _
                                          wReader.Item("constock"), wReader.Item("CantidadStock")})
            End While
            wReader.Close()
            Cierra_Coneccion()

            miVista = New DataView(DT)

            DGVBuscar.DataSource = (miVista)

            If KeyBuscar <> "" Then
                ' Find only works on the sorted key column. It returns the position in the sorted
                ' view, and because the grid is bound to this same view, that position is also the
                ' grid row. For example, a key found at position 12 makes row 12 the first one
                ' shown. A key that is not found returns -1 and the grid does not scroll.
                miVista.Sort = "IdRec"
                If miVista.Find(KeyBuscar) >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = miVista.Find(KeyBuscar)
                End If
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' On any failure while loading rows, the reader is closed and the grid is emptied. Two
            ' message boxes follow: the full exception, then its message alone.
            wReader.Close()
            Cierra_Coneccion()
            DGVBuscar.DataSource = Nothing
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the resource list report, filtered by the current budget id and the filter controls,
    ''' in a modal viewer.
    ''' </summary>
    Private Sub Imprimir()
        Dim myReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim wForm As New FormInformes

        ' The report name gets a suffix made from VELTEVIK_SiglaInternet with its dots replaced by
        ' underscores, unless the value is ".CL" in any case. For example, ".pe" gives
        ' "Lis_RecursosPresupuesto1_pe.rpt".
        Dim wArchRpt As String = VELTEVIK_RutaInformes & "\Lis_RecursosPresupuesto1" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        ' If the suffixed report is missing, the suffix is removed, so ".pe" falls back to
        ' "Lis_RecursosPresupuesto1.rpt". With ".CL" there is no suffix, so the search for
        ' "_CL.rpt" finds nothing and the path stays as it is.
        If Not System.IO.File.Exists(wArchRpt) Then
            wArchRpt = Replace(wArchRpt, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If
        myReport.Load(wArchRpt)
        myReport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        'FORMA 2 --> CREACION DE ConnectionInfo
        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()

        ' One ConnectionInfo object is filled and applied to every table. Location is set to
        ' database.dbo.table, so each table is read from the configured database.
        For Each tablas As CrystalDecisions.CrystalReports.Engine.Table In myReport.Database.Tables
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave

            Dim crTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = tablas.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            tablas.ApplyLogOnInfo(crTableLogonInfo)

            tablas.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

            tablas.Location = VELTEVIK_Conn_bdatos & ".dbo." & tablas.Name
        Next

        ' These names must match the parameters defined in the .rpt file. Text filters are passed
        ' as typed, blanks included, and @Vigente and @SaldoPedido always get "".
        myReport.SetParameterValue("@cliente", VELTEVIK_Cliente)
        myReport.SetParameterValue("@empresa", VELTEVIK_Empresa)
        myReport.SetParameterValue("@IdPpto", wIdPpto)

        myReport.SetParameterValue("@idrec", TxtIdRec.Text)
        myReport.SetParameterValue("@nombre", TxtNombre.Text)
        myReport.SetParameterValue("@clase", TxtClase.Text)
        myReport.SetParameterValue("@Nombreclase", TxtNombreClase.Text)

        myReport.SetParameterValue("@constock", ComboConStock.Text)
        myReport.SetParameterValue("@Vigente", "")
        myReport.SetParameterValue("@tipocosto", ComboTipoCosto.Text)

        myReport.SetParameterValue("@FechaAct", DTPFechaAct.Value)
        myReport.SetParameterValue("@SaldoPedido", "")

        wForm.CrystalReportViewer1.ReportSource = myReport
        ' ShowDialog blocks until the viewer closes, so the report is only closed and disposed
        ' after the user is done with it.
        wForm.ShowDialog()
        wForm.Dispose()
        myReport.Close()
        myReport.Dispose()

    End Sub


    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""

        ' The string is turned into a Date by implicit conversion, which parses it by the current
        ' culture.
        DTPFechaAct.Value = "01-01-2020"

        ' The empty first entry stands for no filter and is the one selected at start. Items are
        ' added without clearing first.
        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ComboTipoCosto.Items.Add("")
        ' aTipoCosto must hold at least six entries, indices 0 to 5.
        ComboTipoCosto.Items.Add(aTipoCosto(0))
        ComboTipoCosto.Items.Add(aTipoCosto(1))
        ComboTipoCosto.Items.Add(aTipoCosto(2))
        ComboTipoCosto.Items.Add(aTipoCosto(3))
        ComboTipoCosto.Items.Add(aTipoCosto(4))
        ComboTipoCosto.Items.Add(aTipoCosto(5))
        ComboTipoCosto.SelectedIndex = 0

        ComboTipoPto.Items.Clear()
        ComboTipoPto.Items.Add("Trabajo")
        ComboTipoPto.Items.Add("Original")
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which runs Buscar.
        ' Index 0 ("Trabajo") makes Busca_Ppto return IdPptoTrabajo.
        ComboTipoPto.SelectedIndex = 0

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ' VELTEVIK_Pais is upper-cased before the test. The grid must already have at least 36
        ' columns for index 35 to exist.
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            DGVBuscar.Columns(35).HeaderText = "Stock Almacén"
        End If
    End Sub

    Private Sub Inicia_Usuario()

    End Sub

    ''' <summary>
    ''' Both result globals are cleared before the dialog opens, so a value left from an earlier
    ''' call cannot be picked up. If the dialog never writes VELTEVIK_varstr1, TxtClase is emptied.
    ''' </summary>
    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim Forma As New FormERecursosClase
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar1"
        Forma.ShowDialog()

        ' Whatever FormERecursosClase leaves in VELTEVIK_varstr1 after it closes is taken as the class
        ' code.
        TxtClase.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Needs a current cell that is also selected. The report takes its budget id and class from
    ''' that grid row, not from the wIdPpto field.
    ''' </summary>
    Private Sub ButtonInfRecxActiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfRecxActiv.Click
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar registros.")
            Exit Sub
        End If

        If Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar registros.")
            Exit Sub
        End If

        Dim myReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim wForm As New FormInformes

        Dim wArchRpt As String = VELTEVIK_RutaInformes & "\Inf_PptoRecursosActiv" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If Not System.IO.File.Exists(wArchRpt) Then
            wArchRpt = Replace(wArchRpt, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If
        myReport.Load(wArchRpt)

        myReport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        'FORMA 2 --> CREACION DE ConnectionInfo
        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()

        For Each tablas As CrystalDecisions.CrystalReports.Engine.Table In myReport.Database.Tables
            crConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            crConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            crConnectionInfo.UserID = VELTEVIK_Conn_usuario
            crConnectionInfo.Password = VELTEVIK_Conn_clave

            Dim crTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = tablas.LogOnInfo
            crTableLogonInfo.ConnectionInfo = crConnectionInfo
            tablas.ApplyLogOnInfo(crTableLogonInfo)

            tablas.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

            tablas.Location = VELTEVIK_Conn_bdatos & ".dbo." & tablas.Name
        Next

        myReport.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myReport.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myReport.SetParameterValue("@IdPpto", DGVBuscar.Item("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value)
        myReport.SetParameterValue("@Clase", DGVBuscar.Item("Clase", DGVBuscar.CurrentCell.RowIndex).Value)

        wForm.CrystalReportViewer1.ReportSource = myReport
        wForm.ShowDialog()
        wForm.Dispose()
        myReport.Close()
        myReport.Dispose()
    End Sub


    ''' <summary>
    ''' The OC and DT buttons below follow the same steps and differ only in VELTEVIK_LlaveActual2.
    ''' KeyBuscar only affects the next Buscar, since none is run after the dialog closes.
    ''' </summary>
    Private Sub ButtonSR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSR.Click
        Dim wForm As New FormGRecursosDoc

        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If
        If Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If

        ' These globals are set before the dialog opens. VELTEVIK_LlaveActual2 tells the three document
        ' buttons apart: "SR", "OC" or "DT".
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = "SR"
        KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

        wForm.ShowDialog()
    End Sub

    Private Sub ButtonOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOC.Click
        Dim wForm As New FormGRecursosDoc

        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If
        If Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = "OC"
        KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

        wForm.ShowDialog()
    End Sub

    Private Sub ButtonDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoc.Click
        Dim wForm As New FormGRecursosDoc

        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If
        If Not DGVBuscar.CurrentCell.Selected Then
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = "DT"
        KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

        wForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips the label that Busca_Datos_Rec reads to choose between value and quantity columns,
    ''' then reloads the totals. For example, "En cantidades" becomes "En valores", the button then
    ''' offers quantities, and the boxes show the Valor columns.
    ''' </summary>
    Private Sub ButtonCambioCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambioCol.Click
        If LblCol.Text = "En cantidades" Then
            LblCol.Text = "En valores"
            ButtonCambioCol.Text = "Ver en Cantidades"
        Else
            LblCol.Text = "En cantidades"
            ButtonCambioCol.Text = "Ver en Valores " & VELTEVIK_SignoMoneda
        End If
        Busca_Datos_Rec()
    End Sub

    ''' <summary>
    ''' A click that also changes the selection runs Busca_Datos_Rec twice, once through this
    ''' handler and once through SelectionChanged.
    ''' </summary>
    Private Sub DGVBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.Click
        Busca_Datos_Rec()
    End Sub

    ''' <summary>
    ''' Returns silently when no selected current cell exists. Otherwise it fills the four total
    ''' boxes for the row's resource.
    ''' </summary>
    Private Sub Busca_Datos_Rec()
        If IsNothing(DGVBuscar.CurrentCell) Then
            Exit Sub
        End If
        If Not DGVBuscar.CurrentCell.Selected Then
            Exit Sub
        End If
        Dim wtirec As String = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
        ' Local budget id, picked by the same ComboTipoPto rule as Busca_Ppto, separate from the
        ' form field.
        Dim wIdPpto As Long = 0

        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)

        Dim wComm As New SqlCommand
        wComm.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        wComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        wComm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        wComm.Connection = Conn
        Dim wReader As SqlDataReader
        wReader = wComm.ExecuteReader
        If wReader.Read Then
            ' IIf evaluates both arguments, so both IdPptoTrabajo and IdPpto are read from the row
            ' whichever one is chosen. Index 0 or empty text picks IdPptoTrabajo.
            wIdPpto = IIf(ComboTipoPto.SelectedIndex = 0 Or ComboTipoPto.Text = "", wReader.Item("IdPptoTrabajo"), wReader.Item("IdPpto"))
            wReader.Close()
            Cierra_Coneccion()
        Else
            wReader.Close()
            Cierra_Coneccion()
            Me.Cursor = Cursors.Default
            MsgBox("No encontro Obra.")
            Exit Sub
        End If
        wReader.Close()
        Cierra_Coneccion()

        Me.Cursor = Cursors.Default

        Abre_Coneccion(False)

        wComm = New SqlCommand
        ' Runs for the same budget id and resource before the select below reads the
        ' AUX_RecursosPresupuesto row.
        wComm.CommandText = String.Format("exec TORVEREX_Rehace_RecursoPresupuestoUno @Cliente,@Empresa," & wIdPpto & _
                                          ",@IdRec")
        wComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        wComm.Parameters.AddWithValue("@IdRec", wtirec & "")
        wComm.Connection = Conn
        wComm.ExecuteNonQuery()

        TxtIdRecA.Text = wtirec
        TxtNombreA.Text = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value

        wComm = New SqlCommand
        ' Reads at most the first matching row for client, company, budget and resource.
        wComm.CommandText = String.Format("select * from AUX_RecursosPresupuesto where Cliente=@Cliente" & _
                                          " and Empresa=@Empresa" & _
                                          " and IdPpto=" & wIdPpto & _
                                          " and IdRec=@IdRec")
        wComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        wComm.Parameters.AddWithValue("@IdRec", wtirec & "")
        wComm.Connection = Conn
        wReader = wComm.ExecuteReader
        If wReader.Read Then
            If LblCol.Text = "En valores" Then
                Label15.Text = "VALORES"

                TxtPptoA.Text = IIf(IsDBNull(wReader.Item("PptoValor")), 0, wReader.Item("PptoValor"))
                ' Requested, ordered and received each have the transferred amount taken off, and
                ' nulls count as 0. For example, PedidoValor 10 with TransferidoValor null shows
                ' 10, and CompradoValor 8 with TransferidoValor 3 shows 5.
                TxtPedidoA.Text = IIf(IsDBNull(wReader.Item("PedidoValor")), 0, wReader.Item("PedidoValor")) - _
                    IIf(IsDBNull(wReader.Item("TransferidoValor")), 0, wReader.Item("TransferidoValor"))
                TxtOrdenadoA.Text = IIf(IsDBNull(wReader.Item("CompradoValor")), 0, wReader.Item("CompradoValor")) - _
                    IIf(IsDBNull(wReader.Item("TransferidoValor")), 0, wReader.Item("TransferidoValor"))
                TxtRecibidoA.Text = IIf(IsDBNull(wReader.Item("RecibidoValor")), 0, wReader.Item("RecibidoValor")) - _
                    IIf(IsDBNull(wReader.Item("TransferidoValor")), 0, wReader.Item("TransferidoValor"))
            Else
                Label15.Text = "CANTIDADES"

                TxtPptoA.Text = IIf(IsDBNull(wReader.Item("Ppto")), 0, wReader.Item("Ppto"))
                TxtPedidoA.Text = IIf(IsDBNull(wReader.Item("Pedido")), 0, wReader.Item("Pedido")) - _
                    IIf(IsDBNull(wReader.Item("Transferido")), 0, wReader.Item("Transferido"))
                TxtOrdenadoA.Text = IIf(IsDBNull(wReader.Item("Comprado")), 0, wReader.Item("Comprado")) - _
                    IIf(IsDBNull(wReader.Item("Transferido")), 0, wReader.Item("Transferido"))
                TxtRecibidoA.Text = IIf(IsDBNull(wReader.Item("Recibido")), 0, wReader.Item("Recibido")) - _
                    IIf(IsDBNull(wReader.Item("Transferido")), 0, wReader.Item("Transferido"))
            End If
        Else
            ' When no row is found, all four boxes show 0 in either mode.
            TxtPptoA.Text = 0
            TxtPedidoA.Text = 0
            TxtOrdenadoA.Text = 0
            TxtRecibidoA.Text = 0
        End If
        wReader.Close()
        Cierra_Coneccion()

        ' Each box's text is turned back into a number and shown with two decimals and group
        ' separators in the current culture, so 1234.5 shows as "1,234.50" under en-US.
        TxtPptoA.Text = CDbl(TxtPptoA.Text).ToString("N2")
        TxtPedidoA.Text = CDbl(TxtPedidoA.Text).ToString("N2")
        TxtOrdenadoA.Text = CDbl(TxtOrdenadoA.Text).ToString("N2")
        TxtRecibidoA.Text = CDbl(TxtRecibidoA.Text).ToString("N2")

    End Sub


    Private Sub DGVBuscar_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.SelectionChanged
        Busca_Datos_Rec()
    End Sub


    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub

    ''' <summary>
    ''' Returns the work's budget id: IdPptoTrabajo when ComboTipoPto is at index 0 or empty,
    ''' otherwise IdPpto. It returns 0 when the procedure finds no row. ComboTipoPto must be filled
    ''' before the call.
    ''' </summary>
    Public Function Busca_Ppto(ByVal wobra As String) As Long
        Abre_Coneccion(False)

        Dim wComm As New SqlCommand
        wComm.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        wComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        wComm.Parameters.AddWithValue("@Obra", wobra & "")
        wComm.CommandTimeout = 15000
        wComm.Connection = Conn
        Dim wReader As SqlDataReader
        wReader = wComm.ExecuteReader
        If wReader.Read Then
            Busca_Ppto = IIf(ComboTipoPto.SelectedIndex = 0 Or ComboTipoPto.Text = "", wReader.Item("IdPptoTrabajo"), wReader.Item("IdPpto"))
        Else
            Busca_Ppto = 0
        End If
        wReader.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Searches again so the grid shows the resources of the budget just chosen. This also fires
    ''' while Inicia_campos sets the first index.
    ''' </summary>
    Private Sub ComboTipoPto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTipoPto.SelectedIndexChanged
        Buscar()
    End Sub

End Class
