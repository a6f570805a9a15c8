' Lists a warehouse's outgoing-stock headers across several locations. The rows come from a stored
' procedure filtered by the on-screen fields, and from there the user can open one for editing,
' create a new one, pick one for a calling form, or print the same filter as a Crystal report.
' Context arrives through globals: Load copies the action mode and the warehouse type into
' MOD_AccionActual and LblTipoBod. LblTipoBod then feeds @TipoBod in both the search and the
' report, and is handed on to the edit form. Buscar runs on Load and on every Activated, so
' closing the modal edit form re-queries the grid and scrolls back to the row held in KeyBuscar.
' Option Compare Text makes every string "=" here case-insensitive, including the mode checks and
' the aTipoBod matches.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.SqlClient


Public Class FormBBodSalidaVUbic


    ''' <summary>
    ''' Mode the form was opened in; only the value "Seleccionar" changes behaviour, by showing
    ''' ButtonSeleccionar and making double-click select instead of edit.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdBCabeza of the header last opened for editing; 0 means none, and Buscar then leaves the
    ''' grid at its first row.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' Activated also fires when focus returns from the modal FormEBodSalidaVUbic, so the grid
    ''' shows what the edit form saved.
    ''' </summary>
    Private Sub FormBBodSalidaVUbic_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


        Buscar()

    End Sub

    Private Sub FormBBodSalidaVUbic_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub

    Private Sub FormBBodSalidaVUbic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Fecha As String

        Me.Text = "Salida de " & VELTEVIK_AliasBodega & " en Varias Ubicaciones"
        Label1.Text = "Movimientos de " & VELTEVIK_AliasBodega & " Búsqueda"


        ' Both globals are copied here before Inicia_campos and Inicia_Usuario read the local
        ' copies. Nuevo, Editar and the help button later overwrite VELTEVIK_LlaveActual, but
        ' LblTipoBod keeps the warehouse type.
        MOD_AccionActual = VELTEVIK_AccionActual
        LblTipoBod.Text = VELTEVIK_LlaveActual


        ' Reset so the first search does not try to reposition on a stale id.
        KeyBuscar = 0


        Inicia_campos()

        Inicia_Usuario()

        ' Must run after Inicia_campos, which sets the dates to 01/01/2000 and VELTEVIK_Fecha; these
        ' values replace those.
        Fecha = Fechas_Retornar_Desde()
        DTPDesde.Text = Fecha.ToString

        Fecha = Fechas_Retornar_Hasta()
        DTPHasta.Text = Fecha.ToString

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

    ''' <summary>
    ''' Double-click follows the mode chosen at load rather than a fixed action.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If

    End Sub

    Private Sub Nuevo()

        ' A new header needs an Obra already chosen in the global context; an empty value blocks
        ' the edit form entirely.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            Dim form As New FormEBodSalidaVUbic
            ' The edit form is opened with these globals, so they are set just before ShowDialog.
            ' VELTEVIK_LlaveActual2 carries the warehouse type.
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = LblTipoBod.Text
            form.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' Does nothing unless the grid has a current cell that is selected; with FullRowSelect that
    ''' means a highlighted row. In edit mode the id is written both to the global the edit form
    ''' reads and to KeyBuscar, so the Buscar triggered on reactivation can find the row again.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)

        Dim form As New FormEBodSalidaVUbic

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                If Param = "Editar" Then

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = LblTipoBod.Text

                    form.ShowDialog()

                ElseIf Param = "Seleccionar" Then
                    ' In selection mode the chosen id goes back through VELTEVIK_varnum1 and this form
                    ' closes.
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdBCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the shared connection, runs the search procedure and rebinds DGVBuscar. The parameters
    ''' are positional in the exec text, so their order must match the procedure's signature.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion()

        Dim Sql As String
        Dim Comando As SqlClient.SqlDataAdapter
        Dim BindingSrc As BindingSource
        Dim Fila As DataTable


        Sql = "exec TORVEREX_bodsalidavubiccabeza_buscar @Cliente,@Empresa,@TipoBod"
        Sql = Sql & ",@Obra"
        Sql = Sql & ",@Desde"
        Sql = Sql & ",@Hasta"
        Sql = Sql & ",@NroBodObra"
        Sql = Sql & ",@Digita"
        Sql = Sql & ",@Recibe"
        Sql = Sql & ",@Estado"
        Sql = Sql & ",@EstadoAprobado"

        Comando = New SqlClient.SqlDataAdapter(Sql, Conn)
        ' Concatenating "" turns a Nothing global into an empty string, so AddWithValue always
        ' receives a value.
        Comando.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Comando.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Comando.SelectCommand.Parameters.AddWithValue("@TipoBod", LblTipoBod.Text)
        Comando.SelectCommand.Parameters.AddWithValue("@Obra", IIf(TxtObra.Text <> "", TxtObra.Text, ""))
        ' Dates travel as strings produced by CStr, so their format follows the current culture;
        ' CStr of a Date is never empty, so the IIf always takes the first branch.
        Comando.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        Comando.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        ' Val reads leading digits only: "12abc" gives 12 and "abc" gives 0, and 0 is what the
        ' procedure receives when there is no number filter.
        Comando.SelectCommand.Parameters.AddWithValue("@NroBodObra", IIf(Val(TxtNroBodObra.Text) <> 0, Val(TxtNroBodObra.Text), 0))
        Comando.SelectCommand.Parameters.AddWithValue("@Digita", IIf(TxtDigita.Text <> "", TxtDigita.Text, ""))
        Comando.SelectCommand.Parameters.AddWithValue("@Recibe", IIf(TxtRecibe.Text <> "", TxtRecibe.Text, ""))
        Comando.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        Comando.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        BindingSrc = New BindingSource
        Fila = New DataTable

        Try

            ' If the fill throws, the error text is shown and DataSource stays Nothing. The grid
            ' is then cleared and the repositioning below is skipped.
            Comando.Fill(Fila)
            BindingSrc.DataSource = Fila

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try


        ' Reached whether or not the fill failed, because the Catch swallows the exception.
        Cierra_Coneccion()


        DGVBuscar.DataSource = BindingSrc.DataSource
        DGVBuscar.Refresh()

        ' Example: KeyBuscar = 57 and that IdBCabeza is the fourth row, so Find returns 3, the
        ' current row moves to 3 and row 3 is scrolled to the top. The grid is rebound to the
        ' BindingSource itself so its current row follows Position. Find gives -1 when the id is
        ' not in the result, and the scroll is then skipped.
        If KeyBuscar <> 0 AndAlso BindingSrc.DataSource IsNot Nothing Then

            Dim indice As Integer

            indice = BindingSrc.Find("IdBCabeza", KeyBuscar)

            BindingSrc.Position = indice
            DGVBuscar.DataSource = BindingSrc

            If indice >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = indice
            End If
        End If


        ' Starts disabled in Inicia_campos and becomes usable once any search has run.
        ButtonEditar.Enabled = True

    End Sub

    ''' <summary>
    ''' Prints with the same filter values Buscar uses, taken from the controls as they are now
    ''' rather than from the last search.
    ''' </summary>
    Private Sub Imprimir()

        Dim Rep_Objeto As New ReportDocument
        Dim frm As New FormInformes

        Rep_Objeto.Load(VELTEVIK_RutaInformes & "\" & "Lis_BodSalidaVUbic.rpt")
        Rep_Objeto.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim Tablas As CrystalDecisions.CrystalReports.Engine.Table
        Dim CnInfo As New ConnectionInfo
        Dim Table As CrystalDecisions.Shared.TableLogOnInfo

        ' Each report table is pointed at the configured server and database, and its location is
        ' rewritten as database.dbo.table. This lets the report read from the current database
        ' instead of the one it was designed against.
        For Each Tablas In Rep_Objeto.Database.Tables

            CnInfo.ServerName = VELTEVIK_Conn_ftp
            CnInfo.DatabaseName = VELTEVIK_Conn_bdatos
            CnInfo.UserID = VELTEVIK_Conn_usuario
            CnInfo.Password = VELTEVIK_Conn_clave
            Table = Tablas.LogOnInfo
            Table.ConnectionInfo = CnInfo
            Tablas.ApplyLogOnInfo(Table)
            Tablas.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

            Tablas.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tablas.Name

        Next


        Rep_Objeto.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Rep_Objeto.SetParameterValue("@empresa", VELTEVIK_Empresa)
        Rep_Objeto.SetParameterValue("@TipoBod", LblTipoBod.Text)
        Rep_Objeto.SetParameterValue("@Obra", TxtObra.Text)

        ' Same culture-dependent date strings as the search, so report and grid interpret the
        ' range alike.
        Rep_Objeto.SetParameterValue("@desde", CStr(DTPDesde.Value))
        Rep_Objeto.SetParameterValue("@hasta", CStr(DTPHasta.Value))
        Rep_Objeto.SetParameterValue("@NroBodObra", Val(TxtNroBodObra.Text))
        Rep_Objeto.SetParameterValue("@Digita", TxtDigita.Text)
        Rep_Objeto.SetParameterValue("@Recibe", TxtRecibe.Text)
        Rep_Objeto.SetParameterValue("@Estado", ComboEstado.Text)
        Rep_Objeto.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)

        frm.CrystalReportViewer1.ReportSource = Rep_Objeto

        ' Modal, so the viewer and report are disposed only after the user closes the preview.
        frm.ShowDialog()

        frm.Dispose()
        Rep_Objeto.Close()
        Rep_Objeto.Dispose()

    End Sub


    ''' <summary>
    ''' Sets the default filters and grid behaviour. Load runs it before the date range is replaced,
    ''' so DTPDesde and DTPHasta here are only initial values.
    ''' </summary>
    Private Sub Inicia_campos()


        TxtRecibe.Text = ""
        TxtDigita.Text = ""
        TxtObra.Text = VELTEVIK_Obra

        ComboEstado.Text = "En digitacion"
        ComboEstadoAprobado.Text = ""

        DTPDesde.Value = CDate("01/01/2000")
        DTPHasta.Value = VELTEVIK_Fecha

        ' Assigning 0 to Text gives "0", which Val turns back into the "no number" filter.
        TxtNroBodObra.Text = 0


        ComboEstado.Items.Clear()
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))

        ComboEstadoAprobado.Items.Clear()
        ' The leading empty entry is the default and is sent as an empty @EstadoAprobado.
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0

        ButtonEditar.Enabled = False

        ' Single full-row selection is what lets Editar treat a selected current cell as a chosen
        ' row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim


        ' Runs before the grid is first bound, so it only renames an "Obra" column the grid
        ' already has at this point.
        For Each item As DataGridViewColumn In DGVBuscar.Columns
            If item.Name = "Obra" Then
                item.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next

    End Sub

    ''' <summary>
    ''' Maps the warehouse type to a permission code and disables Nuevo when Valida_Usuario with
    ''' level 2 fails. Types 3 and 4 share F5, types 5 and 6 share F4, and types 7 and 8 share F6. A
    ''' type matching none of the entries leaves Nuevo as the designer set it.
    ''' </summary>
    Private Sub Inicia_Usuario()

        If LblTipoBod.Text = aTipoBod(0) Then
            If Not Valida_Usuario("F1", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(1) Then
            If Not Valida_Usuario("F2", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(2) Then
            If Not Valida_Usuario("F3", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(3) Then
            If Not Valida_Usuario("F5", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(4) Then
            If Not Valida_Usuario("F5", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(5) Then
            If Not Valida_Usuario("F4", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(6) Then
            If Not Valida_Usuario("F4", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(7) Then
            If Not Valida_Usuario("F6", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(8) Then
            If Not Valida_Usuario("F6", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(9) Then
            If Not Valida_Usuario("F7", 2) Then
                ButtonNuevo.Enabled = False
            End If

        ElseIf LblTipoBod.Text = aTipoBod(10) Then
            If Not Valida_Usuario("F8", 2) Then
                ButtonNuevo.Enabled = False
            End If


        End If

    End Sub

    ''' <summary>
    ''' Shown modeless, so the search form stays usable while help is open.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim Fm As New FormAAyuda

        ' The help form reads VELTEVIK_LlaveActual to know which screen asked for help.
        VELTEVIK_LlaveActual = "FormBBodSalidaVUbic" 'Donde se encuentra el boton que activa la ayuda
        Fm.Show()

    End Sub

End Class
