' Lists payment statements returned by a stored procedure, filtered by the obra, state,
' approval-state and date controls, and lets the user open one in FormEEPago, create a new one,
' print a report for the selected row, or pick one and return it to the caller. Load copies shared
' module globals into fields, resets the filters, applies the user permission and then runs the
' first search. FormEEPago and the caller exchange keys and the action name only through those
' globals, so they must be set before each ShowDialog. Option Compare Text makes the = and <>
' string tests in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Constructor.ModuloConstructor
Public Class FormBDTEEPago

    ''' <summary>
    ''' Copied from the global action at load; only "Seleccionar" changes what a grid double-click
    ''' does.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdEPCabeza of the last row opened for editing; 0 means the next search does not reposition
    ''' the grid.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Approval state passed by the caller; Nuevo refuses to run unless it matches
    ''' aEstadoAprobado(2).
    ''' </summary>
    Public xestadoaprob As String
    Public xidper As Integer

    Private Sub FormBEPago_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormBEPago_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These globals must be set by the caller before the form loads. An empty VELTEVIK_LlaveActual4
        ' later blocks Nuevo.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtNombre.Text = VELTEVIK_LlaveActual3
        xestadoaprob = VELTEVIK_LlaveActual4

        ' Cleared so the first search does not try to reposition the grid. Inicia_campos must run
        ' before Buscar because Buscar reads the filter controls it fills.
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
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
    ''' The double-click follows the mode the form was opened in, so a select-mode form returns the
    ''' row instead of editing it.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Three guards run in order, and each one shows a message and stops. A new statement needs a
    ''' chosen obra, a caller-supplied approval state, and that state equal to aEstadoAprobado(2).
    ''' </summary>
    Private Sub Nuevo()

        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        If xestadoaprob = "" Then
            MsgBox("Para crear estados de pago debe hacerlo desde Administración de Estados de Pago.")
            Exit Sub
        End If

        If xestadoaprob <> aEstadoAprobado(2) Then
            MsgBox("Asignación debe estar aprobada.")
            Exit Sub
        End If


            Dim f_formulario As New FormEEPago
            VELTEVIK_AccionActual = "Nuevo"
            ' Action "Nuevo" with key 0 is what FormEEPago receives for a new record. Val turns
            ' empty or non-numeric text into 0.
            VELTEVIK_LlaveActual = 0  '  IdEPCabeza
            VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)

            f_formulario.ShowDialog()

    End Sub

    ''' <summary>
    ''' Does nothing unless the grid has a current cell that is also selected. With full-row, single
    ''' selection this is the highlighted row.
    ''' </summary>
    Private Sub Editar(Param As String)

        Dim f_formulario As New FormEEPago

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdEPCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = Val(DGVBuscar.Item("IdEPAdmin", DGVBuscar.CurrentCell.RowIndex).Value)
                    ' Remembered so that the Buscar after the dialog closes scrolls back to the
                    ' same statement.
                    KeyBuscar = DGVBuscar.Item("IdEPCabeza", DGVBuscar.CurrentCell.RowIndex).Value

                    f_formulario.ShowDialog()
                    Buscar()
                ElseIf Param = "Seleccionar" Then
                    ' In select mode the chosen statement goes back to the caller through
                    ' VELTEVIK_varnum1 and VELTEVIK_varnum2. The form then closes with no other result.
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdEPCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar.Item("NroEP", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens the shared connection, runs the search procedure with eight parameters and binds the
    ''' resulting table to the grid. If Fill throws, the error is shown, the binding source keeps no
    ''' data source, and the grid is cleared.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim query As String

        query = "exec TORVEREX_epcabeza_buscar2 @cliente, @empresa, @obra, @idper, @desde, @hasta, @estado, @estadoaprobado"

        Dim da As New SqlDataAdapter(query, Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@obra", IIf(ComboObra1.Text <> "", ComboObra1.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@idper", IIf(xidper <> 0, xidper, 0))
        ' CStr formats the dates using the current culture, so the procedure receives text rather
        ' than a date value.
        da.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@estadoaprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        Dim Bs As New BindingSource
        Dim DT As New DataTable
        Try
            da.Fill(DT)
            Bs.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()

        ' Find returns the row index of KeyBuscar, or -1. For example, if key 57 is at index 3,
        ' the grid is rebound to Bs so Position selects that row and scrolls it to the top. With
        ' -1 there is no scroll.
        If KeyBuscar <> 0 AndAlso Bs.DataSource IsNot Nothing Then

            Dim poslista As Integer = Bs.Find("IdEPCabeza", KeyBuscar)
            Bs.Position = poslista

            DGVBuscar.DataSource = Bs

            If poslista >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = poslista
            End If

        End If

        ' Inicia_campos leaves Editar disabled, so it becomes usable only after a search has run.
        ButtonEditar.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads the report file from the reports folder and gives both the report and each of its
    ''' tables the configured server, database and credentials. It then passes the selected row's
    ''' IdEPAdmin and the current filters, and shows the report modally.
    ''' </summary>
    Private Sub Imprimir()

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then

                Dim f_report As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                Dim f_Formularios1 As New FormInformes()

                f_report.Load(VELTEVIK_RutaInformes & "\Lis_EPago.rpt")

                f_report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                Dim f_conexion As New CrystalDecisions.Shared.ConnectionInfo
                For Each table As CrystalDecisions.CrystalReports.Engine.Table In f_report.Database.Tables
                    With f_conexion
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With

                    Dim f_confi_table As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
                    f_confi_table.ConnectionInfo = f_conexion
                    table.ApplyLogOnInfo(f_confi_table)
                    table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    ' Each table is pointed at database.dbo.tablename, so it reads from the
                    ' configured database.
                    table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                Next

                'IdEPAdmin, @Desde, @Hasta, @Estado, @EstadoAprobado

                f_report.SetParameterValue("@IdEPAdmin", DGVBuscar.Item("IdEPAdmin", Me.DGVBuscar.CurrentCell.RowIndex).Value)
                f_report.SetParameterValue("@Desde", Me.DTPDesde.Value)
                f_report.SetParameterValue("@Hasta", Me.DTPHasta.Value)
                f_report.SetParameterValue("@Estado", Me.ComboEstado.Text)
                f_report.SetParameterValue("@EstadoAprobado", Me.ComboEstadoAprobado.Text)

                f_Formularios1.CrystalReportViewer1.ReportSource = f_report
                f_Formularios1.ShowDialog()

            End If
        End If

    End Sub

    Private Sub Inicia_campos()

        ComboEstado.Text = ""
        ComboEstadoAprobado.Text = ""

        ' The string is converted to a Date with the current culture. Either day-first or
        ' month-first order gives 1 January 2000.
        DTPDesde.Value = "01-01-2000"

        DTPHasta.Value = VELTEVIK_Fecha

        ' The obra combo is bound first and its text is then cleared, so the first search sends an
        ' empty obra.
        Llena_Obras()
        ComboObra1.Text = ""

        ' Index 0 is an empty entry, so the initial search sends empty text for the state and
        ' approval-state filters.
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0

        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        LabelObra.Text = VELTEVIK_NombreCR.Trim()

        ' Any column named "obra", in any letter case, gets the same caption as LabelObra.
        For Each columna As DataGridViewColumn In DGVBuscar.Columns
            If columna.Name = "obra" Then
                columna.HeaderText = VELTEVIK_NombreCR.Trim()
            End If
        Next

    End Sub

    Private Sub Inicia_Usuario()

        ' Only Nuevo depends on this check. Editing, printing and selecting stay available.
        If Valida_Usuario("F18", 2) = False Then ButtonNuevo.Enabled = False

    End Sub

    ''' <summary>
    ''' Fills the obra combo from a procedure called with fixed extra arguments. Finally closes the
    ''' connection even if Fill throws, but the error is not caught here and goes back to the
    ''' caller.
    ''' </summary>
    Private Sub Llena_Obras()

        Dim DS As New DataSet
        Dim query As String
        Dim da As SqlDataAdapter

        query = "exec TORVEREX_mobras_buscar @cliente, @empresa, '', '', 'Si'"

        Abre_Coneccion(False)
        Try
            da = New SqlDataAdapter(query, Conn)
            da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            da.Fill(DS, "obras")

            ComboObra1.DataSource = DS.Tables("obras")
            ComboObra1.DisplayMember = "Obra"
            ComboObra1.ValueMember = "Obra"
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

End Class
