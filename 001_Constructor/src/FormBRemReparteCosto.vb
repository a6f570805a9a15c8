' Spreads each employee's company cost for a chosen month over the areas, items and labour
' resources of a site's work budget, and saves one distribution line per share. Load fills the
' year, month, state, order and site lists, and then the areas of the site's budget. Buscar lists
' the month's employees. Choosing one stores his original cost and quantity and loads his saved
' lines. Picking an area, then an item, then a resource fills the fields of a line, and the
' percentage typed becomes that line's cost and quantity. The budget id in wppto and the original
' amounts in xCostoEmpresaOriginal and xcantidadOriginal are the state these steps share, and
' every save or delete reloads the lines and recomputes what is still left.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.ReportingServices
Imports Microsoft.ReportingServices.Interfaces
Imports System.Math
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormBRemReparteCosto
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtNombreArea As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TxtPorcejePorRepartir_LostFocus reads this as the unit factor, and zero or non-numeric text
    ''' counts as 1.
    ''' </summary>
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents BtnImportar As System.Windows.Forms.Button
    ''' <summary>
    ''' Zero means the next save is a line not taken from DGVdetalle; DGVdetalle_Click puts the
    ''' Iddet of a saved line here, and selecting a worker, saving or deleting puts 0 back.
    ''' </summary>
    Friend WithEvents TxtIddet As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' This, TxtValorRepartido and TxtCantRepartido are written only by Llena_Detalle, as
    ''' two-decimal totals of the chosen worker's saved lines.
    ''' </summary>
    Friend WithEvents TxtPorcRepartido As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtValorRepartido As System.Windows.Forms.TextBox
    Friend WithEvents LblNombre As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtCantRepartido As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Llena_Detalle makes this visible only when it has text, that is, only when the spread
    ''' differs from the original cost by more than 0.5.
    ''' </summary>
    Friend WithEvents LblDescuadre As System.Windows.Forms.Label
    Friend WithEvents ComboBoxObra As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ButtonImportaRem As System.Windows.Forms.Button
    ''' <summary>
    ''' Each grid column is a field, so code can reach a column by name rather than by index.
    ''' Reordering the columns in the grid does not change which column a field points to.
    ''' </summary>
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFicha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nficha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apellido1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apellido2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cargo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Labor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cresultado As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewButtonColumn has no Click event of its own. Presses on it arrive through the
    ''' grid's CellContentClick or CellClick event.
    ''' </summary>
    Friend WithEvents Asignar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents estratero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iddet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Area As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreAreaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartidaAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idrec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidadB As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DGVdetalle_Click looks up a line's quantity, cost and unit by the names CantidadB,
    ''' CostoEmpresaB and unidadB, while ButtonSeleccionar_Click reads Cantidad, CostoEmpresa and
    ''' Unidad from DGVBuscar; Item with an unknown column name throws, so renaming either set
    ''' breaks those reads.
    ''' </summary>
    Friend WithEvents CantidadB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoEmpresaB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iddetpar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Idanalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cresultado1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonElimCentr As System.Windows.Forms.Button

    ''' <summary>
    ''' Public fields can be set by any caller, before or after the form is shown, with nothing here
    ''' checking them. Code that reads them must cope with Nothing in the strings and zero in the
    ''' Long keys.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' After Load this holds VELTEVIK_LlaveActual2 joined to an empty string, so from then on it is
    ''' at least empty text, never Nothing.
    ''' </summary>
    Public MOD_Desde As String
    ''' <summary>
    ''' Id of the last worker chosen in DGVBuscar; Load resets it to 0, and while it is non-zero
    ''' each new search scrolls back to that worker.
    ''' </summary>
    Public KeyBuscar As Long
    Public KeyBuscarAntiguo As Long
    Public MOD_AccionActualZ1 As String

    ''' <summary>
    ''' These are class-level and private, and both stay Nothing until they are assigned. Using them
    ''' before that throws a NullReferenceException.
    ''' </summary>
    Dim Tabla As DataTable
    ''' <summary>
    ''' DGVBuscar is bound to this view over Tabla, so setting Sort reorders the grid without
    ''' querying again.
    ''' </summary>
    Dim Vista As DataView
    ''' <summary>
    ''' Work budget id of the site, set by Llena_Areas and passed to the area, item and analysis
    ''' queries; it is 0 when the site returns no row or a null budget.
    ''' </summary>
    Dim wppto As Long

    ''' <summary>
    ''' These strings start as Nothing until assigned. Calling a String method on them before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Public xpartida As String
    ''' <summary>
    ''' IdRec of the resource last clicked in ListBRecurso; the save itself reads TxtIdRec.
    ''' </summary>
    Public xIdRec As String

    ''' <summary>
    ''' A Long field defaults to zero, so this reads as zero until something sets it.
    ''' </summary>
    Public XIdAnalisis As Long

    ''' <summary>
    ''' Iddet of the distribution line last clicked in DGVdetalle.
    ''' </summary>
    Public KeyBuscarDetalle As Long
    Dim xunidadAntes As String
    ''' <summary>
    ''' These Double fields keep their values between events. Double stores fractions in binary, so
    ''' a value like 0.1 is held inexactly. Split amounts that are summed and compared for equality
    ''' can differ by a tiny amount even when the split is right.
    ''' </summary>
    Dim xfactor As Double
    Dim xunidadNueva As String
    ''' <summary>
    ''' Quantity and company cost of the chosen worker's row in DGVBuscar; every percentage in this
    ''' form is taken against these two values.
    ''' </summary>
    Dim xcantidadOriginal As Double
    Dim xCostoEmpresaOriginal As Double


    ''' <summary>
    ''' A number as the program writes it (es-CL, decimal comma), read as the save reads it (CDec); none: 0.
    ''' </summary>
    Private Function Numero(ByVal v As Object) As Decimal
        ' Anything IsNumeric rejects, such as Nothing, DBNull or empty text, gives 0 instead of
        ' throwing, so totals skip blank cells.
        If IsNumeric(v) Then Return CDec(v)
        Return 0
    End Function

    ''' <summary>
    ''' Opens on the current month: the employees' company cost of the month to spread over the
    ''' areas, items and resources of the site's work budget.
    ''' </summary>
    Private Sub FormBRemReparteCosto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_Desde = VELTEVIK_LlaveActual2 & ""
        KeyBuscar = 0
        ComboAno.Items.Clear()
        ' Seven years, from five before the current year to one after it.
        For xAno As Integer = Year(Today) - 5 To Year(Today) + 1
            ComboAno.Items.Add(xAno)
        Next
        ' The year and month start at VELTEVIK_Fecha, not at today, although the list of years is
        ' built around today.
        ComboAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Items.Clear()
        For xMes As Integer = 1 To 12
            ComboMes.Items.Add(xMes)
        Next
        ComboMes.Text = Month(VELTEVIK_Fecha)
        ComboBoxestado.Items.Clear()
        ' The empty first entry is the default, and that empty text is what Buscar sends as
        ' @Estado.
        ComboBoxestado.Items.Add("")
        ComboBoxestado.Items.Add("Pendiente")
        ComboBoxestado.Items.Add("Repartido")
        ComboBoxestado.SelectedIndex = 0
        ComboBoxOrden.Items.Clear()
        ' These entries are used as column names for Vista.Sort, and Buscar sorts only when the
        ' table has such a column.
        ComboBoxOrden.Items.Add("Apellido1")
        ComboBoxOrden.Items.Add("Rut")
        ComboBoxOrden.Items.Add("Nficha")
        ComboBoxOrden.SelectedIndex = 0
        ComboBoxObra.Items.Clear()
        ComboCResultado.Items.Clear()
        Abre_Coneccion(False)
        ' The sites the user may see for this client and company fill both the site list and the
        ' result-centre filter.
        Dim da As New SqlDataAdapter("exec TORVEREX_admin_usuariosempobras_Llena @Cliente,@Usuario,@Empresa", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim dtObras As New DataTable
        da.Fill(dtObras)
        Cierra_Coneccion()
        ' Only the filter gets an empty first entry, so it starts unfiltered while the site starts
        ' at VELTEVIK_Obra.
        ComboCResultado.Items.Add("")
        For Each Fila As DataRow In dtObras.Rows
            ComboBoxObra.Items.Add(Fila("Obra") & "")
            ComboCResultado.Items.Add(Fila("Obra") & "")
        Next
        ComboBoxObra.Text = VELTEVIK_Obra
        ComboCResultado.Text = ""
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        DGVdetalle.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVdetalle.MultiSelect = False
        ' Lines can be entered only after ButtonSeleccionar_Click or ButtonEditar_Click has a
        ' worker and enables this panel.
        PanelGrabar.Enabled = False
        PanelRec.Visible = False
        ' This must come after the site text is set above, because Llena_Areas reads the budget of
        ' ComboBoxObra.Text.
        Llena_Areas()
    End Sub

    ''' <summary>
    ''' The areas of the work budget of the site chosen in ComboBoxObra.
    ''' </summary>
    Private Sub Llena_Areas()
        ' Reset first so that a site with no row does not keep the previous site's budget id.
        wppto = 0
        Abre_Coneccion(False)
        Dim Cmm As New SqlCommand("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra", Conn)
        Cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmm.Parameters.AddWithValue("@Obra", ComboBoxObra.Text & "")
        Dim Rs As SqlDataReader = Cmm.ExecuteReader
        ' A null IdPptoTrabajo becomes 0 before Val; Val of text that is not a number also gives
        ' 0.
        If Rs.Read Then wppto = Val(IIf(DBNull.Value.Equals(Rs("IdPptoTrabajo")), 0, Rs("IdPptoTrabajo")) & "")
        Rs.Close()
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresuparea_buscar @IdPpto", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", wppto)
        Dim dt As New DataTable
        da.Fill(dt)
        Cierra_Coneccion()
        ' Binding the DataSource before setting ValueMember makes SelectedIndexChanged fire with a
        ' DataRowView as value, which the handler skips.
        ListBArea.DataSource = dt
        ListBArea.DisplayMember = "NombreArea"
        ListBArea.ValueMember = "CodigoArea"
    End Sub

    ''' <summary>
    ''' The employees' company cost of the year and month chosen, with the filters typed.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_RemReparteCosto_Buscar @Cliente,@Empresa,@Ano,@Mes,@Estado,@cresultado,@Rut,@Apellido1,@Apellido2,@Cargo1", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Ano", Val(ComboAno.Text))
        da.SelectCommand.Parameters.AddWithValue("@Mes", Val(ComboMes.Text))
        da.SelectCommand.Parameters.AddWithValue("@Estado", ComboBoxestado.Text)
        da.SelectCommand.Parameters.AddWithValue("@cresultado", ComboCResultado.Text)
        da.SelectCommand.Parameters.AddWithValue("@Rut", txtRut.Text)
        da.SelectCommand.Parameters.AddWithValue("@Apellido1", TxtApellido1.Text)
        da.SelectCommand.Parameters.AddWithValue("@Apellido2", TxtApellido2.Text)
        da.SelectCommand.Parameters.AddWithValue("@Cargo1", TxtCargo1.Text)
        ' A new table for every search. If Fill throws, the message is shown and whatever the
        ' table holds, possibly nothing, is still bound and summed.
        Tabla = New DataTable
        Try
            da.Fill(Tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Vista = New DataView(Tabla)
        ' The chosen order applies only when it names an existing column; otherwise rows keep the
        ' order of the result.
        If ComboBoxOrden.Text <> "" AndAlso Tabla.Columns.Contains(ComboBoxOrden.Text) Then Vista.Sort = ComboBoxOrden.Text
        DGVBuscar.DataSource = Vista
        Dim xSuma As Double
        For Each Fila As DataRow In Tabla.Rows
            If Tabla.Columns.Contains("CostoEmpresa") Then xSuma = xSuma + Numero(Fila("CostoEmpresa"))
        Next
        ' Grand total of company cost of all rows found, two decimals with the current culture's
        ' separators.
        txtSumaCant.Text = xSuma.ToString("N2")
        ' After a worker has been chosen, the view is re-sorted by Id, overriding the chosen
        ' order, so Find can locate him; Find returns -1 when he is no longer in the result, and
        ' then the grid does not scroll.
        If KeyBuscar <> 0 AndAlso Tabla.Columns.Contains("Id") Then
            Vista.Sort = "Id"
            Dim i As Integer = Vista.Find(KeyBuscar)
            If i >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = i
        End If
    End Sub

    ''' <summary>
    ''' Takes the chosen employee to the distribution panel and shows how his cost is spread.
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click, DGVBuscar.Click
        ' Clicks anywhere on the grid come here too, and nothing is done until a cell is current.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim i As Integer = DGVBuscar.CurrentCell.RowIndex
        ' A Nothing cell becomes empty text and Val gives 0, which ButtonGrabar treats as no
        ' worker.
        KeyBuscar = Val(DGVBuscar.Item("Id", i).Value & "")
        TxtId.Text = KeyBuscar
        ' A worker picked starts a new line, as Grabar and Eliminar leave it: a line clicked before is not his.
        TxtIddet.Text = 0
        TxtIdFicha.Text = DGVBuscar.Item("IdFicha", i).Value & ""
        TxtNombre.Text = DGVBuscar.Item("Nombre", i).Value & ""
        TxtApellidoP1.Text = DGVBuscar.Item("Apellido1", i).Value & ""
        TxtApellidoM1.Text = DGVBuscar.Item("Apellido2", i).Value & ""
        TxtCargo2.Text = DGVBuscar.Item("Cargo", i).Value & ""
        ' These originals are the base of every percentage and split amount until another worker
        ' is chosen.
        xcantidadOriginal = Numero(DGVBuscar.Item("Cantidad", i).Value)
        xCostoEmpresaOriginal = Numero(DGVBuscar.Item("CostoEmpresa", i).Value)
        xunidadAntes = DGVBuscar.Item("Unidad", i).Value & ""
        PanelGrabar.Enabled = True
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' The distribution lines of the chosen employee, and what is spread and what is left.
    ''' </summary>
    Private Sub Llena_Detalle()
        ' Reloads the lines of the worker in TxtId and recomputes the totals, and is called after
        ' every selection, save and delete.
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_RemReparteCostoDet_Buscar @Id", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Id", Val(TxtId.Text))
        Dim dt As New DataTable
        da.Fill(dt)
        Cierra_Coneccion()
        DGVdetalle.DataSource = dt
        Dim xValor, xCant As Double
        For Each Fila As DataRow In dt.Rows
            If dt.Columns.Contains("CostoEmpresa") Then xValor = xValor + Numero(Fila("CostoEmpresa"))
            If dt.Columns.Contains("Cantidad") Then xCant = xCant + Numero(Fila("Cantidad"))
        Next
        TxtValorRepartido.Text = xValor.ToString("N2")
        TxtCantRepartido.Text = xCant.ToString("N2")
        ' IIf evaluates both arms, but Double division by zero gives Infinity instead of throwing,
        ' and the test then returns 0. For example, 250.000 spread of 1.000.000 shows 25,00.
        TxtPorcRepartido.Text = CDbl(IIf(xCostoEmpresaOriginal <> 0, xValor * 100 / xCostoEmpresaOriginal, 0)).ToString("N2")
        ' The 0.5 margin absorbs the rounding of each line to cents. With 1.000.000 original and
        ' 900.000 spread it shows Falta repartir 100.000,00, and an over-spread shows a negative
        ' amount.
        LblDescuadre.Text = IIf(Math.Abs(xCostoEmpresaOriginal - xValor) > 0.5, "Falta repartir " & (xCostoEmpresaOriginal - xValor).ToString("N2"), "")
        LblDescuadre.Visible = (LblDescuadre.Text <> "")
    End Sub

    Private Sub ListBArea_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBArea.SelectedIndexChanged
        ' Nothing means no selection, and a DataRowView appears while the DataSource is being
        ' bound before ValueMember is set; both are skipped.
        If ListBArea.SelectedValue Is Nothing OrElse TypeOf ListBArea.SelectedValue Is DataRowView Then Exit Sub
        TxtCodigoArea.Text = ListBArea.SelectedValue.ToString
        TxtNombreArea.Text = ListBArea.Text
        Abre_Coneccion(False)
        ' The items of the chosen area inside budget wppto; ListBpartida shows Descripcion and
        ' returns Partida.
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresupdet_buscar @IdPpto,@CodigoArea", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", wppto)
        da.SelectCommand.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
        Dim dt As New DataTable
        da.Fill(dt)
        Cierra_Coneccion()
        ListBpartida.DataSource = dt
        ListBpartida.DisplayMember = "Descripcion"
        ListBpartida.ValueMember = "Partida"
    End Sub

    ''' <summary>
    ''' The chosen item, and the labour resources of its analysis to charge.
    ''' </summary>
    Private Sub ListBpartida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBpartida.Click
        If ListBpartida.SelectedValue Is Nothing OrElse TypeOf ListBpartida.SelectedValue Is DataRowView Then Exit Sub
        xpartida = ListBpartida.SelectedValue.ToString
        TxtPartida.Text = xpartida
        TxtNombrePartida.Text = ListBpartida.Text
        ' The IdDet of the item row is kept in TxtIdDet1, and the save sends it as @Iddetpar; when
        ' the result has no IdDet column, TxtIdDet1 keeps its earlier text.
        Dim xFila As DataRowView = TryCast(ListBpartida.SelectedItem, DataRowView)
        If xFila IsNot Nothing AndAlso xFila.Row.Table.Columns.Contains("IdDet") Then TxtIdDet1.Text = xFila("IdDet") & ""
        Abre_Coneccion(False)
        ' The analysis resources of the chosen item in budget wppto, shown by Nombre with IdRec as
        ' value.
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresupanalisis_buscar1 @cliente,@empresa,@idppto,@partida", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@idppto", wppto)
        da.SelectCommand.Parameters.AddWithValue("@partida", xpartida)
        Dim dt As New DataTable
        da.Fill(dt)
        Cierra_Coneccion()
        ListBRecurso.DataSource = dt
        ListBRecurso.DisplayMember = "Nombre"
        ListBRecurso.ValueMember = "IdRec"
    End Sub

    Private Sub ListBpartida_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBpartida.DoubleClick
        ' A double-click loads the resources as a click does and then opens the resource panel.
        ListBpartida_Click(sender, e)
        PanelRec.Visible = True
    End Sub

    Private Sub ListBRecurso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBRecurso.Click
        Dim xFila As DataRowView = TryCast(ListBRecurso.SelectedItem, DataRowView)
        If xFila Is Nothing Then Exit Sub
        xIdRec = xFila("IdRec") & ""
        TxtIdRec.Text = xIdRec
        TxtNombrerec.Text = xFila("Nombre") & ""
        ' Unit and analysis id are copied only when the result has those columns; otherwise the
        ' fields keep earlier values.
        If xFila.Row.Table.Columns.Contains("Unidad") Then TxtUnidad.Text = xFila("Unidad") & ""
        If xFila.Row.Table.Columns.Contains("IdAnalisis") Then
            XIdAnalisis = Val(xFila("IdAnalisis") & "")
            TxtIdAnalisis.Text = XIdAnalisis
        End If
        xunidadNueva = TxtUnidad.Text
    End Sub

    Private Sub ButtonSeleccionar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar2.Click
        ' Takes the current resource, closes the panel and moves focus to the percentage, whose
        ' LostFocus then computes the amounts.
        ListBRecurso_Click(sender, e)
        PanelRec.Visible = False
        TxtPorcejePorRepartir.Focus()
    End Sub

    Private Sub ButtonBuscaP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscaP.Click
        If TxtBPartida.Text = "" Then Exit Sub
        For i As Integer = 0 To ListBpartida.Items.Count - 1
            ' Case-insensitive substring search over the shown item text. The first match wins,
            ' and Click is called directly because setting SelectedIndex does not raise it.
            If InStr(ListBpartida.GetItemText(ListBpartida.Items(i)), TxtBPartida.Text, CompareMethod.Text) > 0 Then
                ListBpartida.SelectedIndex = i
                ListBpartida_Click(sender, e)
                Exit Sub
            End If
        Next
        MsgBox("No encontro Partida.")
    End Sub

    ''' <summary>
    ''' The percentage to spread gives the cost and the quantity of this line (the quantity in the
    ''' resource's unit through the factor).
    ''' </summary>
    Private Sub TxtPorcejePorRepartir_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcejePorRepartir.LostFocus
        ' Non-numeric text is replaced by 0 so that the CDbl calls below cannot throw.
        If Not IsNumeric(TxtPorcejePorRepartir.Text) Then TxtPorcejePorRepartir.Text = 0
        ' A factor of zero or non-numeric text becomes 1, so the quantity stays in the worker's
        ' own unit.
        xfactor = IIf(Numero(TxtFactor.Text) <> 0, Numero(TxtFactor.Text), 1)
        TxtValorPorRepartir.Text = (xCostoEmpresaOriginal * CDbl(TxtPorcejePorRepartir.Text) / 100).ToString("N2")
        ' With cost 800.000, quantity 30, 25 percent and factor 8, value becomes 200.000,00 and
        ' quantity 30 × 0.25 × 8 = 60,00.
        TxtCantidadPorRepartir.Text = (xcantidadOriginal * CDbl(TxtPorcejePorRepartir.Text) / 100 * xfactor).ToString("N2")
    End Sub

    ''' <summary>
    ''' Saves the distribution line (RemReparteCostoDet) and shows what is left to spread.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Val(TxtId.Text) = 0 Then MsgBox("Debe seleccionar Trabajador.") : Exit Sub
        ' The area and item are required, but the resource fields are not checked and may be sent
        ' empty.
        If TxtCodigoArea.Text = "" Or TxtPartida.Text = "" Then MsgBox("Debe seleccionar Area y Partida.") : Exit Sub
        If Numero(TxtPorcejePorRepartir.Text) = 0 Then MsgBox("Debe ingresar Porcentaje.") : Exit Sub
        ' Recomputed here so that the saved amounts and xfactor always follow the current
        ' percentage and factor, whatever order focus moved in.
        TxtPorcejePorRepartir_LostFocus(sender, e)
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_RemReparteCostoDet_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' 0 unless DGVdetalle_Click loaded a saved line, in which case that line's Iddet is
            ' sent.
            cmd.Parameters.Add("@Iddet", SqlDbType.BigInt).Value = Val(TxtIddet.Text)
            cmd.Parameters.Add("@Id", SqlDbType.BigInt).Value = Val(TxtId.Text)
            cmd.Parameters.Add("@Area", SqlDbType.VarChar, 10).Value = TxtCodigoArea.Text
            cmd.Parameters.Add("@NombreAreaAct", SqlDbType.VarChar, 50).Value = TxtNombreArea.Text
            cmd.Parameters.Add("@Partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text
            cmd.Parameters.Add("@NombrePartidaAct", SqlDbType.VarChar, 100).Value = TxtNombrePartida.Text
            cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text
            cmd.Parameters.Add("@recurso", SqlDbType.VarChar, 120).Value = TxtNombrerec.Text
            cmd.Parameters.Add("@unidad", SqlDbType.VarChar, 20).Value = TxtUnidad.Text
            ' These texts were rounded to two decimals by N2, so each line is stored in cents;
            ' CDec parses them with the same culture that formatted them.
            cmd.Parameters.Add("@Cantidad", SqlDbType.Decimal).Value = CDec(TxtCantidadPorRepartir.Text)
            cmd.Parameters.Add("@CostoEmpresa", SqlDbType.Decimal).Value = CDec(TxtValorPorRepartir.Text)
            cmd.Parameters.Add("@Iddetpar", SqlDbType.BigInt).Value = Val(TxtIdDet1.Text)
            cmd.Parameters.Add("@Idanalisis", SqlDbType.BigInt).Value = Val(TxtIdAnalisis.Text)
            cmd.Parameters.Add("@Factor", SqlDbType.Decimal).Value = CDec(xfactor)
            ' The site currently in ComboBoxObra is saved as the line's result centre, not the
            ' worker's own.
            cmd.Parameters.Add("@Cresultado", SqlDbType.VarChar, 10).Value = ComboBoxObra.Text
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs even when the save failed, so the entry fields are cleared and the next save is a
        ' new line.
        TxtIddet.Text = 0
        TxtPorcejePorRepartir.Text = 0
        TxtValorPorRepartir.Text = 0
        TxtCantidadPorRepartir.Text = 0
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' A distribution line chosen goes back to the fields, to be changed or removed.
    ''' </summary>
    Private Sub DGVdetalle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVdetalle.Click
        If IsNothing(DGVdetalle.CurrentCell) Then Exit Sub
        Dim i As Integer = DGVdetalle.CurrentCell.RowIndex
        ' Keeps the clicked line's Iddet in TxtIddet, so the next save sends that Iddet rather
        ' than 0.
        KeyBuscarDetalle = Val(DGVdetalle.Item("Iddet", i).Value & "")
        TxtIddet.Text = KeyBuscarDetalle
        TxtCodigoArea.Text = DGVdetalle.Item("Area", i).Value & ""
        TxtNombreArea.Text = DGVdetalle.Item("NombreAreaAct", i).Value & ""
        TxtPartida.Text = DGVdetalle.Item("Partida", i).Value & ""
        TxtNombrePartida.Text = DGVdetalle.Item("NombrePartidaAct", i).Value & ""
        TxtIdRec.Text = DGVdetalle.Item("idrec", i).Value & ""
        TxtNombrerec.Text = DGVdetalle.Item("recurso", i).Value & ""
        TxtUnidad.Text = DGVdetalle.Item("unidadB", i).Value & ""
        ' The line's own factor returns to TxtFactor, so a recomputed quantity uses it.
        TxtFactor.Text = Numero(DGVdetalle.Item("Factor", i).Value)
        TxtIdAnalisis.Text = Val(DGVdetalle.Item("Idanalisis", i).Value & "")
        TxtIdDet1.Text = Val(DGVdetalle.Item("Iddetpar", i).Value & "")
        TxtValorPorRepartir.Text = Numero(DGVdetalle.Item("CostoEmpresaB", i).Value).ToString("N2")
        TxtCantidadPorRepartir.Text = Numero(DGVdetalle.Item("CantidadB", i).Value).ToString("N2")
        ' The percentage is derived back from the saved cost. For example, 200.000 of an original
        ' 800.000 shows 25,00, and an original of 0 shows 0,00.
        TxtPorcejePorRepartir.Text = CDbl(IIf(xCostoEmpresaOriginal <> 0, Numero(DGVdetalle.Item("CostoEmpresaB", i).Value) * 100 / xCostoEmpresaOriginal, 0)).ToString("N2")
    End Sub

    Private Sub ButtonEliminarLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarLinea.Click
        If IsNothing(DGVdetalle.CurrentCell) Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_RemReparteCostoDet_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Deletes the line under the grid's current cell, not the one whose Iddet is in
            ' TxtIddet.
            cmd.Parameters.Add("@Iddet", SqlDbType.BigInt).Value = Val(DGVdetalle.Item("Iddet", DGVdetalle.CurrentCell.RowIndex).Value & "")
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Zero again, so a save after a delete does not send the removed line's Iddet.
        TxtIddet.Text = 0
        Llena_Detalle()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If Val(TxtId.Text) = 0 Then MsgBox("Debe seleccionar Trabajador.") : Exit Sub
        ' Re-enables entry only when a worker is chosen, the same rule ButtonGrabar checks.
        PanelGrabar.Enabled = True
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The help form is opened after this form's name is put into VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = "FormBRemReparteCosto"
        f.Show()
    End Sub

End Class
