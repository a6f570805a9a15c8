' Lets the user search items by code, name, group and validity, see the budget versions and unit
' prices of a chosen item, inspect that version's analysis, sub-analysis and totals, and compose a
' budget line that is saved through a stored procedure. Load copies the shared VELTEVIK_ values
' into the MOD_ fields, prepares the line and the filters, and runs Buscar to fill DGVBuscar.
' Selecting an item runs Buscar_Versiones, which fills DGVBuscar1 and then the three detail
' loaders. Clicking a version runs Ver_PU, which points txtIdPpto and TxtPartida2 at that version
' and reloads the same details. The detail loaders read their keys from those two boxes, so the
' boxes must be set before the loaders run, and the VELTEVIK_ globals are the channel for keys
' going into and coming back from every dialog opened here.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPartida2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtSumaPorc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtUtilidad As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtImprevistos As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtGastosGenerales As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The code reads cells by column name (Partida, Nombre, Unidad, IdPpto, PUnitario, NroPpto,
    ''' NombrePpto), so those names must stay in step with the grids' columns and the result sets
    ''' bound to them.
    ''' </summary>
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaActualizacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreGrupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Porcent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comentario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoPU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartidaPertenece As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Copies of the shared VELTEVIK_ values taken at load, so dialogs opened later can overwrite
    ''' the globals without losing this form's context. ButtonGrabar reads MOD_LlaveActual as the
    ''' line id, MOD_LlaveActual2 as the area code and MOD_LlaveActual3 as the budget id.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    Public MOD_LlaveActual3 As Object
    ''' <summary>
    ''' Budget that the chosen unit price comes from. Zero means none was picked, and ButtonGrabar
    ''' then sends MOD_LlaveActual3 as the source budget.
    ''' </summary>
    Public wIdPptoOrigen As Long
    ''' <summary>
    ''' Location group taken from VELTEVIK_varstr1 at load. Inicia_Linea writes it into
    ''' TxtGrupoUbic3 each time the line is reset.
    ''' </summary>
    Public wtipoubicacion As String
    ''' <summary>
    ''' KeyBuscar is the item code that Buscar repositions to, and an empty value skips
    ''' repositioning. KeyBuscar2 is the analysis id that Llena_DetallePU looks for, and zero skips
    ''' that lookup.
    ''' </summary>
    Public KeyBuscar As String
    Public KeyBuscar2 As Long

    Public xPartida As String
    Public xDescripcion As String
    Public xUnidad As String
    ''' <summary>
    ''' Set to empty in Load before Inicia_campos copies it into the item filter. Inside
    ''' Buscar_Versiones, a parameter with the same name hides this field.
    ''' </summary>
    Public wpartida As String

    Private Sub FormEPartida2_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEPartida2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The order matters. Inicia_Linea reads MOD_LlaveActual and wtipoubicacion, so they are copied
    ''' first. Buscar reads the filter boxes, so it runs only after Inicia_campos has filled them.
    ''' </summary>
    Private Sub FormEPartida2_Load(sender As Object, e As EventArgs) Handles Me.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        MOD_LlaveActual3 = VELTEVIK_LlaveActual3
        ' Appending "" turns a Nothing global into an empty string instead of leaving the field as
        ' Nothing.
        wtipoubicacion = VELTEVIK_varstr1 & ""
        KeyBuscar = ""
        KeyBuscar2 = 0
        wpartida = ""
        Inicia_Linea()
        ' The starting order of the first line saved here. Val of Nothing & "" gives 0, and a
        ' value of 7 shows as "7". ButtonGrabar raises it after each save.
        TxtOrden.Text = Val(VELTEVIK_varnum1 & "")
        Inicia_campos()
        Inicia_Usuario()    'Hace visible los controles, dependiendo de los permisos del Usuario

        Buscar()

    End Sub
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Editar1("Editar")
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

    ''' <summary>
    ''' Click, double-click, cell-content click and selection change on the item grid all call
    ''' Editar("Versiones"). One click on a new row can raise more than one of them, and each one
    ''' queries the database again.
    ''' </summary>
    Private Sub DGVBuscar_Click(sender As Object, e As EventArgs) Handles DGVBuscar.Click
        Editar("Versiones")
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Versiones")
    End Sub


    ''' <summary>
    ''' Picking a version enables Editar, which stays off after every Buscar, and loads that
    ''' version's analysis and totals.
    ''' </summary>
    Private Sub DGVBuscar1_Click(sender As Object, e As EventArgs) Handles DGVBuscar1.Click
        ButtonEditar.Enabled = True
        Ver_PU()

    End Sub
    Private Sub Nuevo()
        Dim frm As New FormEPartidasSub

        ' FormEPartidasSub reads its mode only from these globals: "Nuevo" with an empty code and
        ' zero secondary keys.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = 0

        frm.ShowDialog()

        ' Clears the code and name filters so the reload is not narrowed to the previous search
        ' and can contain the key the dialog returned. The group and validity filters stay as they
        ' were.
        TxtPartida.Text = ""
        ' The edit dialog hands back its key through VELTEVIK_LlaveActual. Buscar uses it to reposition
        ' on the new or edited item.
        KeyBuscar = VELTEVIK_LlaveActual
        TxtNombre.Text = ""
        Buscar()

    End Sub

    ''' <summary>
    ''' Acts only when the item grid has a current cell that is selected, and only for "Versiones".
    ''' Full-row selection means a click on any cell of the row qualifies.
    ''' </summary>
    Private Sub Editar(Param As String)

        If Not IsNothing(DGVBuscar.CurrentCell) = True Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Versiones" Then
                    Buscar_Versiones(DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value)
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Needs a selected version row and a True result from Valida_UsuarioObra for that row's
    ''' IdPpto. "Editar" reopens the item editor, and "Seleccionar" copies the item and its price
    ''' into the line to add.
    ''' </summary>
    Private Sub Editar1(Param As String)
        Dim frm As New FormEPartidasSub

        If Not IsNothing(DGVBuscar1.CurrentCell) = True Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                If Valida_UsuarioObra(DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value) Then
                    If Param = "Editar" Then

                        VELTEVIK_AccionActual = "Editar"
                        ' The item code comes from the current row of the item grid, not the
                        ' version grid. The versions shown belong to that item because
                        ' Buscar_Versiones was loaded from that row.
                        VELTEVIK_LlaveActual = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual3 = 0    'sin uso

                        ' This value is overwritten by whatever the dialog leaves in
                        ' VELTEVIK_LlaveActual before Buscar runs.
                        KeyBuscar = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                        frm.ShowDialog()

                        TxtPartida.Text = ""
                        KeyBuscar = VELTEVIK_LlaveActual
                        TxtNombre.Text = ""
                        Buscar()

                    ElseIf Param = "Seleccionar" Then

                        ' The chosen item and its unit price in that budget fill the line to add.
                        ComboTipoLinea.Text = "Partida"
                        TxtPartida3.Text = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value & ""
                        TxtDescripcion.Text = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value & ""
                        TxtUnidad3.Text = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value & ""
                        ' Appending "" before Val turns a DBNull price into 0 instead of raising
                        ' an error.
                        TxtPUnitario3.Text = Val(DGVBuscar1("PUnitario", DGVBuscar1.CurrentCell.RowIndex).Value & "")
                        ' Remembered so ButtonGrabar sends this budget as @idpptoFrom instead of
                        ' the budget being edited.
                        wIdPptoOrigen = Val(DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value & "")
                        ' Recomputes the subtotal using the quantity already typed, so a price
                        ' picked after the quantity still gives a correct line.
                        Calcula_Linea()
                        TxtCantidad3.Focus()

                    End If
                End If

            End If

        End If


    End Sub


    ''' <summary>
    ''' Passes the five filter boxes to TORVEREX_mpartidas_buscar and binds the result to DGVBuscar.
    ''' It then repositions on KeyBuscar, clears the versions and details, and disables Editar.
    ''' </summary>
    Private Sub Buscar()
        Dim strsql As String
        Dim da As SqlDataAdapter, ds As DataTable
        Dim bs As BindingSource

        Abre_Coneccion(False)

        strsql = "exec TORVEREX_mpartidas_buscar @Cliente,@Empresa"   'funcion de parametros

        strsql = strsql & ",@Partida"
        strsql = strsql & ",@Nombre"
        strsql = strsql & ",@Grupo"
        strsql = strsql & ",@NombreGrupo"
        strsql = strsql & ",@Vigente"
        da = New SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' Both arms of IIf give the box text, so blank filters reach the procedure as an empty
        ' string, never DBNull.
        da.SelectCommand.Parameters.AddWithValue("@Partida", IIf(TxtPartida.Text <> "", TxtPartida.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Grupo", IIf(TxtGrupo.Text <> "", TxtGrupo.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@NombreGrupo", IIf(TxtNombreGrupo.Text <> "", TxtNombreGrupo.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Vigente", IIf(ComboVigente.Text <> "", ComboVigente.Text, ""))

        bs = New BindingSource
        ds = New DataTable
        ' When Fill fails, the exception text is shown and the table stays empty. The grid is then
        ' bound to that empty table instead of keeping the previous rows.
        Try
            da.Fill(ds)
            bs.DataSource = ds
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Cierra_Coneccion()

        ' The grid is first bound to the table. It is rebound to the BindingSource below only when
        ' a key exists, so that the BindingSource position marks the found row.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        'busca el indice registro segun KeyBuscar
        If KeyBuscar <> "" Then
            ' Find returns -1 when no row has that code. The scroll is moved only for a found row,
            ' because a negative index is not a valid first displayed row. For example, a code
            ' found at row 3 becomes current and is scrolled to the top.
            Dim RowToSelect As Integer = bs.Find("Partida", KeyBuscar)
            bs.Position = RowToSelect
            DGVBuscar.DataSource = bs

            'posiciona el scrolls en el registro
            If Not RowToSelect < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = RowToSelect
            End If
        End If

        ' An empty item code resets txtIdPpto, TxtPartida and TxtPartida2 and reloads the version
        ' and detail grids for no item. Llena_Sumas skips its query because TxtPartida2 is then
        ' empty.
        Buscar_Versiones("")

        ButtonEditar.Enabled = False

    End Sub

    ''' <summary>
    ''' Lists the budget versions of one item in DGVBuscar1. It then makes that item the current
    ''' one, with no budget chosen, and reloads the analysis, sub-analysis and totals for it.
    ''' </summary>
    Private Sub Buscar_Versiones(ByVal wpartida As String)
        Dim strsql As String
        Dim da As SqlDataAdapter, ds As DataSet

        Abre_Coneccion(False)

        strsql = "exec TORVEREX_mpartidas_buscarVersiones @Cliente,@Empresa,@Partida"   'funcion de parametros

        ds = New DataSet
        da = New SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Partida", wpartida)
        Try
            da.Fill(ds, "Partidas")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar1.DataSource = ds.Tables("Partidas")
        DGVBuscar1.Refresh()

        DGVBuscar1.DataSource = ds.Tables("Partidas")
        DGVBuscar1.Refresh()

        ' Resets the chosen budget to 0 before the detail loaders send it as @IdPpto. Details
        ' therefore refer to no specific version until Ver_PU picks one.
        txtIdPpto.Text = 0
        ' Writing the chosen code into the search filter means a later Buscar or Imprimir is
        ' narrowed to that item. After Buscar itself, the box is empty again.
        TxtPartida.Text = wpartida
        TxtPartida2.Text = wpartida
        ' All three loaders read txtIdPpto and TxtPartida2, which is why both are set just above.
        Llena_DetallePU()
        Llena_CamposSubAna()
        Llena_Sumas()

    End Sub

    ''' <summary>
    ''' Loads Lis_Partidas.rpt from VELTEVIK_RutaInformes and logs it on with the VELTEVIK_Conn_
    ''' values. It repoints every report table to the configured database, passes the search
    ''' filters, and shows the report modally in FormInformes.
    ''' </summary>
    Private Sub Imprimir()
        Dim Reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Frm As New FormInformes

        Reporte.Load(VELTEVIK_RutaInformes & "\Lis_Partidas.rpt")
        Reporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        myTables = Reporte.Database.Tables
        ' Each table gets the same connection info and a location of database.dbo.table, so the
        ' report reads from the configured database and not from the one stored in the report
        ' file.
        For Each myTable In myTables
            With myConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            myTableLogonInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
        Next

        Reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Reporte.SetParameterValue("@empresa", VELTEVIK_Empresa)

        ' These are the same filters Buscar sends. TxtPartida holds the selected item code after a
        ' selection, so the report is then limited to that item.
        Reporte.SetParameterValue("@partida", TxtPartida.Text)
        Reporte.SetParameterValue("@nombre", TxtNombre.Text)
        Reporte.SetParameterValue("@grupo", TxtGrupo.Text)
        Reporte.SetParameterValue("@nombregrupo", TxtNombreGrupo.Text)
        Reporte.SetParameterValue("@Vigente", ComboVigente.Text)
        ' Fixed sort order for the report, by item code.
        Reporte.SetParameterValue("@orden", "Partida")

        Frm.CrystalReportViewer1.ReportSource = Reporte
        Frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sets the default filters before the first search. The name and group-name defaults come from
    ''' Lee_Opciones with the keys shown.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtPartida.Text = wpartida
        TxtNombre.Text = Lee_Opciones("DefNombrePartida")
        TxtGrupo.Text = ""
        TxtNombreGrupo.Text = Lee_Opciones("DefNombreGrupo")

        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ' Index 1 is "Si", so the first search passes "Si" as @Vigente. The empty entry at index 0
        ' sends an empty string instead.
        ComboVigente.SelectedIndex = 1

        ButtonEditar.Enabled = False

        ' Full-row selection with a single selected row keeps the current cell selected whenever
        ' its row is. Editar, Editar1 and Ver_PU check this before acting.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False




    End Sub


    ''' <summary>
    ''' Only the Nuevo button depends on this check. It is disabled when Valida_Usuario("C2", 2)
    ''' returns False.
    ''' </summary>
    Private Sub Inicia_Usuario()
        'verifica si usuario tiene permisos para esta función
        If Valida_Usuario("C2", 2) = False Then ButtonNuevo.Enabled = False
    End Sub


    Private Sub ButtonAyudaGrupo_Click(sender As Object, e As EventArgs) Handles ButtonAyudaGrupo.Click


        ' Both strings are emptied before the group picker opens. If the picker sets nothing,
        ' TxtGrupo ends up empty. The group is not searched until Buscar runs.
        Dim frm As New FormEPartidasGrupo

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frm.ShowDialog()

        'Valores devueltos
        TxtGrupo.Text = VELTEVIK_varstr1
    End Sub


    ''' <summary>
    ''' Loads the analysis rows of the budget in txtIdPpto for the item in TxtPartida2 into
    ''' DGVRecursos. Val turns a blank or non-numeric budget id into 0.
    ''' </summary>
    Private Sub Llena_DetallePU()
        Dim da As SqlDataAdapter, ds As DataTable
        Dim bs As BindingSource


        Abre_Coneccion(False)

        da = New SqlDataAdapter("exec TORVEREX_obrapresupanalisis_buscar @Cliente,@Empresa,@IdPpto,@Partida", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", Val(txtIdPpto.Text))
        da.SelectCommand.Parameters.AddWithValue("@Partida", TxtPartida2.Text)
        bs = New BindingSource
        ds = New DataTable

        da.Fill(ds)
        bs.DataSource = ds
        DGVRecursos.DataSource = bs.DataSource

        Cierra_Coneccion()

        ' Repositions on the row whose IdAnalisis equals KeyBuscar2 when it is non-zero. A
        ' negative Find result leaves the scroll where it is.
        If KeyBuscar2 <> 0 Then
            Dim RowToSelect As Integer = bs.Find("IdAnalisis", KeyBuscar2)
            bs.Position = RowToSelect
            DGVRecursos.DataSource = bs

            'posiciona el scrolls en el registro
            If Not RowToSelect < 0 Then
                DGVRecursos.FirstDisplayedScrollingRowIndex = RowToSelect
            End If
        End If


    End Sub


    ''' <summary>
    ''' Double-clicking a unit price takes it into the line to add.
    ''' </summary>
    Private Sub DGVBuscar1_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar1.DoubleClick
        Editar1("Seleccionar")
    End Sub

    ''' <summary>
    ''' Takes the budget id, number and name from the chosen version row and the item code from the
    ''' item row. It then reloads analysis, totals and sub-analysis for that pair. KeyBuscar is set
    ''' so the next Buscar returns to this item.
    ''' </summary>
    Private Sub Ver_PU()
        If Not IsNothing(DGVBuscar1.CurrentCell) = True Then
            If DGVBuscar1.CurrentCell.Selected = True Then
                txtIdPpto.Text = DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                TxtPartida2.Text = DGVBuscar("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNumPto.Text = DGVBuscar1("NroPpto", DGVBuscar1.CurrentCell.RowIndex).Value
                TxtNombrePresupuesto.Text = DGVBuscar1("NombrePpto", DGVBuscar1.CurrentCell.RowIndex).Value

                Llena_DetallePU()
                Llena_Sumas()
                Llena_CamposSubAna()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reads the first row of TORVEREX_mpartidas_editar for the chosen budget and item into the
    ''' total boxes. When TxtPartida2 is empty or no row comes back, the boxes keep their previous
    ''' values.
    ''' </summary>
    Private Sub Llena_Sumas()

        If Not TxtPartida2.Text = "" Then

            Abre_Coneccion(False)

            Dim sqlcmd As New SqlCommand
            sqlcmd.CommandText = String.Format("exec TORVEREX_mpartidas_editar @Cliente,@Empresa,@IdPpto,@Partida")
            sqlcmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            sqlcmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            sqlcmd.Parameters.AddWithValue("@IdPpto", txtIdPpto.Text)
            sqlcmd.Parameters.AddWithValue("@Partida", TxtPartida2.Text)
            sqlcmd.Connection = Conn
            Dim dr As SqlDataReader = sqlcmd.ExecuteReader()

            If dr.Read() Then

                ' IIf evaluates both arms, which causes no error here because reading a DBNull
                ' column returns DBNull rather than throwing. A null total shows as an empty box.
                TxtSumaVU.Text = IIf(DBNull.Value.Equals(dr("SumaVU")), "", dr("SumaVU"))
                TxtSumaPorc.Text = IIf(DBNull.Value.Equals(dr("SumaPorc")), "", dr("SumaPorc"))
                TxtImprevistos.Text = IIf(DBNull.Value.Equals(dr("Imprevistos")), "", dr("Imprevistos"))
                TxtGastosGenerales.Text = IIf(DBNull.Value.Equals(dr("GastosGenerales")), "", dr("GastosGenerales"))
                TxtUtilidad.Text = IIf(DBNull.Value.Equals(dr("Utilidad")), "", dr("Utilidad"))
                TxtPUnitario.Text = IIf(DBNull.Value.Equals(dr("PUnitario")), "", dr("PUnitario"))

                ' Numeric totals are shown with two decimals and group separators. For example,
                ' 1234.5 becomes "1,234.50" in a culture that uses commas for grouping. Empty
                ' boxes stay empty.
                If IsNumeric(TxtSumaVU.Text) = True Then TxtSumaVU.Text = CDbl(TxtSumaVU.Text).ToString("N2")
                If IsNumeric(TxtSumaPorc.Text) = True Then TxtSumaPorc.Text = CDbl(TxtSumaPorc.Text).ToString("N2")
                If IsNumeric(TxtImprevistos.Text) = True Then TxtImprevistos.Text = CDbl(TxtImprevistos.Text).ToString("N2")
                If IsNumeric(TxtGastosGenerales.Text) = True Then TxtGastosGenerales.Text = CDbl(TxtGastosGenerales.Text).ToString("N2")
                If IsNumeric(TxtUtilidad.Text) = True Then TxtUtilidad.Text = CDbl(TxtUtilidad.Text).ToString("N2")
                If IsNumeric(TxtPUnitario.Text) = True Then TxtPUnitario.Text = CDbl(TxtPUnitario.Text).ToString("N2")

            End If
            dr.Close()

            Cierra_Coneccion()

        End If

    End Sub

    ''' <summary>
    ''' Opens the budget of the chosen unit price.
    ''' </summary>
    Private Sub ButtonVerPto_Click(sender As Object, e As EventArgs) Handles ButtonVerPto.Click
        ' Val of the IdPpto cell & "" gives 0 for a null cell. The budget form opens only when
        ' Valida_UsuarioObra accepts that id.
        If IsNothing(DGVBuscar1.CurrentCell) Then MsgBox("Debe seleccionar un registro.") : Exit Sub
        Dim xIdPpto As Long = Val(DGVBuscar1("IdPpto", DGVBuscar1.CurrentCell.RowIndex).Value & "")
        If Valida_UsuarioObra(xIdPpto) = True Then
            Dim f As New FormEPresupuesto
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = xIdPpto
            f.ShowDialog()
            ' Puts this form's action back into the global after the budget form closes.
            ' VELTEVIK_LlaveActual keeps the budget id.
            VELTEVIK_AccionActual = MOD_AccionActual
        End If
    End Sub

    Private Sub DGVBuscar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        Editar("Versiones")
    End Sub

    Private Sub ButtonVerPU_Click(sender As Object, e As EventArgs) Handles ButtonVerPU.Click
        Ver_PU()
    End Sub

    ''' <summary>
    ''' Loads the sub-analysis rows of the chosen budget and item into DGVPartidas, using the same
    ''' two boxes as Llena_DetallePU.
    ''' </summary>
    Private Sub Llena_CamposSubAna()
        Dim da As SqlDataAdapter, ds As DataTable
        Dim bs As BindingSource


        Abre_Coneccion(False)

        da = New SqlDataAdapter("exec TORVEREX_ObraPrespSubAnalisis_Buscar @IdPpto,@Partida,@Cliente,@Empresa", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", txtIdPpto.Text)
        da.SelectCommand.Parameters.AddWithValue("@Partida", TxtPartida2.Text)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        bs = New BindingSource
        ds = New DataTable

        da.Fill(ds)
        bs.DataSource = ds
        DGVPartidas.DataSource = bs.DataSource

        Cierra_Coneccion()

        If KeyBuscar2 <> 0 Then
            Dim RowToSelect As Integer = bs.Find("IdDet", KeyBuscar)
            bs.Position = RowToSelect
            DGVPartidas.DataSource = bs

            'posiciona el scrolls en el registro
            If Not RowToSelect < 0 Then
                DGVPartidas.FirstDisplayedScrollingRowIndex = RowToSelect
            End If
        End If

        Cierra_Coneccion()
        DGVPartidas.Refresh()


    End Sub


    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim frm As New FormAAyuda

        ' The help form picks its content from this form's name, passed in VELTEVIK_LlaveActual. It
        ' opens non-modal.
        VELTEVIK_LlaveActual = "FormEPartida2"

        frm.Show()
    End Sub

    ''' <summary>
    ''' Clears the line to add; a title line keeps only its description.
    ''' </summary>
    Private Sub Inicia_Linea()
        ' Selecting index 0 after refilling the list raises SelectedIndexChanged, which enables
        ' the code, quantity, price and unit boxes for a "Partida" line.
        ComboTipoLinea.Items.Clear()
        ComboTipoLinea.Items.Add("Partida")
        ComboTipoLinea.Items.Add("Titulo")
        ComboTipoLinea.SelectedIndex = 0
        ' The line id comes from MOD_LlaveActual. Zero means ButtonGrabar inserts (NUEVA), and any
        ' other value edits that line (EDITA).
        TxtIdDet.Text = Val(MOD_LlaveActual & "")
        TxtGrupoUbic3.Text = wtipoubicacion
        TxtPartida3.Text = ""
        TxtCodigoPU.Text = ""
        TxtDescripcion.Text = ""
        TxtUnidad3.Text = ""
        TxtCantidad3.Text = 0
        TxtPUnitario3.Text = 0
        TxtSubTotal3.Text = 0
        TxtComentario.Text = ""
        ' Forgets the source budget, so the next line defaults to MOD_LlaveActual3 unless a price
        ' is picked again.
        wIdPptoOrigen = 0
    End Sub

    Private Sub Calcula_Linea()
        ' Quantity times unit price, rounded to 4 decimals. Val reads the leading number of each
        ' box and gives 0 for non-numeric text. For example, 2.5 × 10.12345 = 25.308625, which
        ' becomes 25.3086.
        TxtSubTotal3.Text = Math.Round(Val(TxtCantidad3.Text) * Val(TxtPUnitario3.Text), 4)
    End Sub

    ''' <summary>
    ''' Adds the line to the area of the budget (TORVEREX_obrapresupdet_Grabar, as the line editor
    ''' does), hands its id back in VELTEVIK_varnum2 and clears the line for the next one; each new
    ''' line goes after the previous one.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' A "Partida" line needs an item code, and every line needs a description. Title lines are
        ' saved with code, quantity and subtotal cleared.
        If ComboTipoLinea.Text = "Partida" And TxtPartida3.Text.Trim = "" Then
            MsgBox("Debe ingresar Partida.")
            Exit Sub
        End If
        If TxtDescripcion.Text.Trim = "" Then
            MsgBox("Debe ingresar Descripcion.")
            Exit Sub
        End If
        ' Recomputes the subtotal so the saved value matches the current quantity and price, even
        ' if TxtCantidad3 has not lost focus.
        Calcula_Linea()
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_obrapresupdet_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@iddet", SqlDbType.BigInt).Value = Val(TxtIdDet.Text)
            cmd.Parameters.Add("@codigoarea", SqlDbType.VarChar, 10).Value = MOD_LlaveActual2 & ""
            cmd.Parameters.Add("@idppto", SqlDbType.BigInt).Value = Val(MOD_LlaveActual3 & "")
            cmd.Parameters.Add("@tipolinea", SqlDbType.VarChar, 20).Value = ComboTipoLinea.Text
            cmd.Parameters.Add("@partida", SqlDbType.VarChar, 15).Value = TxtPartida3.Text.Trim
            cmd.Parameters.Add("@descripcion", SqlDbType.VarChar, 50).Value = TxtDescripcion.Text.Trim
            cmd.Parameters.Add("@cantidad", SqlDbType.Decimal).Value = CDec(Val(TxtCantidad3.Text))
            cmd.Parameters.Add("@subtotal", SqlDbType.Decimal).Value = CDec(Val(TxtSubTotal3.Text))
            cmd.Parameters.Add("@comentario", SqlDbType.VarChar, 50).Value = TxtComentario.Text
            cmd.Parameters.Add("@orden", SqlDbType.Decimal).Value = CDec(Val(TxtOrden.Text))
            ' Uses the budget the price was picked from when there is one, otherwise the budget
            ' being edited. For example, wIdPptoOrigen 0 with MOD_LlaveActual3 42 sends 42.
            cmd.Parameters.Add("@idpptoFrom", SqlDbType.BigInt).Value = IIf(wIdPptoOrigen <> 0, wIdPptoOrigen, Val(MOD_LlaveActual3 & ""))
            cmd.Parameters.Add("@tipoact", SqlDbType.VarChar, 10).Value = IIf(Val(TxtIdDet.Text) = 0, "NUEVA", "EDITA")
            cmd.Parameters.Add("@grupoubic", SqlDbType.VarChar, 10).Value = TxtGrupoUbic3.Text
            cmd.Parameters.Add("@CodigoPU", SqlDbType.VarChar, 20).Value = TxtCodigoPU.Text
            ' Output parameter for the saved line's id. When the procedure fills it, the id goes
            ' to VELTEVIK_varnum2 for whoever opened this form.
            Dim prmAct As SqlParameter = cmd.Parameters.Add("@IdDetAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            If Not IsDBNull(prmAct.Value) AndAlso prmAct.Value IsNot Nothing Then VELTEVIK_varnum2 = prmAct.Value
            ' The next line goes right after this one. For example, an order of 7 becomes 8.
            TxtOrden.Text = Val(TxtOrden.Text) + 1
            ' Zeroed before Inicia_Linea so TxtIdDet becomes 0 and the next save inserts a new
            ' line instead of editing the same one again.
            MOD_LlaveActual = 0
            Inicia_Linea()
            MsgBox("Grabado Exitosamente")
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the location groups of the site the budget is assigned to.
    ''' </summary>
    Private Sub ButtonUbicaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicaciones.Click
        ' Looks up the site assigned to budget MOD_LlaveActual3 and opens the location-group form
        ' for it with action "Buscar". The form's own action is restored afterwards.
        Dim ObjEUbicaciones As New FormEGrupoUbicaciones
        Dim Obra As String
        Abre_Coneccion()
        Dim Cmd As New SqlCommand("exec TORVEREX_mobras_BuscarPptoAsignado @idppto", Conn)
        Cmd.Parameters.AddWithValue("@idppto", Val(MOD_LlaveActual3 & ""))
        Dim Dr As SqlDataReader = Cmd.ExecuteReader
        ' No row means no site is assigned to the budget. The message is shown and the location
        ' form is not opened. A null site is passed on as an empty string.
        If Dr.Read Then
            Obra = IIf(DBNull.Value.Equals(Dr.Item("Obra")), "", Dr.Item("Obra"))
            Dr.Close()
            Cierra_Coneccion()
        Else
            Dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra. Puede que presupuesto no este asignado.")
            Return
        End If
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = Obra
        ObjEUbicaciones.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
    End Sub

    ''' <summary>
    ''' A title line has no item, quantity or price.
    ''' </summary>
    Private Sub ComboTipoLinea_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoLinea.SelectedIndexChanged, ComboTipoLinea.SelectedValueChanged, ComboTipoLinea.LostFocus
        ' Also bound to SelectedValueChanged and LostFocus, so text typed into the combo is
        ' applied when it loses focus. Any text other than "Titulo" counts as an item line.
        ' Description and comment stay editable for both types.
        Dim xEsPartida As Boolean = (ComboTipoLinea.Text <> "Titulo")
        TxtPartida3.Enabled = xEsPartida
        TxtCantidad3.Enabled = xEsPartida
        TxtPUnitario3.Enabled = xEsPartida
        TxtUnidad3.Enabled = xEsPartida
        If Not xEsPartida Then
            TxtPartida3.Text = ""
            TxtUnidad3.Text = ""
            TxtCantidad3.Text = 0
            TxtPUnitario3.Text = 0
            TxtSubTotal3.Text = 0
        End If
    End Sub

    Private Sub TxtCantidad3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad3.LostFocus
        ' Non-numeric text becomes 0 before the subtotal is recalculated. For example, "abc" gives
        ' a subtotal of 0.
        If Not IsNumeric(TxtCantidad3.Text) Then TxtCantidad3.Text = 0
        Calcula_Linea()
    End Sub

    ''' <summary>
    ''' An item code typed in the line brings its name and unit, and lists its versions.
    ''' </summary>
    Private Sub TxtPartida3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartida3.LostFocus
        ' Matches the trimmed code exactly against the rows currently loaded in the item grid,
        ' that is, the last search result. With no match, description and unit are left as they
        ' are. A match fills name and unit and lists the item's versions, which also resets the
        ' chosen budget. The price and source budget are left for a double-click on a version.
        If TxtPartida3.Text.Trim = "" Then Exit Sub
        For Each Fila As DataGridViewRow In DGVBuscar.Rows
            If Fila.Cells("Partida").Value & "" = TxtPartida3.Text.Trim Then
                TxtDescripcion.Text = Fila.Cells("Nombre").Value & ""
                TxtUnidad3.Text = Fila.Cells("Unidad").Value & ""
                Buscar_Versiones(TxtPartida3.Text.Trim)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Selecting a row with the keyboard also reloads the versions, since this event is raised
    ''' without a mouse click.
    ''' </summary>
    Private Sub DGVBuscar_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.SelectionChanged
        Editar("Versiones")
    End Sub
End Class
