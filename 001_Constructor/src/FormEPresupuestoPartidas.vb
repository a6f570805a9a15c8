' Lists the partidas for the key held in wIdPpto by running a stored procedure filtered by three
' text boxes, and binds the result to DGVBuscar. The search runs on load, on every activation, on
' the search button and on a grid double-click. Imprimir sends the same filters to a Crystal
' report. The selected row's keys reach other forms only through shared VELTEVIK_ globals, which
' are set just before each modal form opens. Option Compare Text makes string comparisons such as
' the "Seleccionar" check case-insensitive.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class FormEPresupuestoPartidas

    Public wIdPpto As String
    Public MOD_AccionActual As String

    ''' <summary>
    ''' Requeries whenever the form regains focus, so edits made in the modal forms show on return;
    ''' on first open this runs right after Load's own search.
    ''' </summary>
    Private Sub FormEPresupuestoPartidas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Buscar()
    End Sub

    Private Sub FormEPresupuestoPartidas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormEPresupuestoPartidas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The globals are copied here because Seleccionar, Editar and Ayuda overwrite
        ' VELTEVIK_AccionActual and VELTEVIK_LlaveActual before opening other forms.
        MOD_AccionActual = VELTEVIK_AccionActual
        wIdPpto = VELTEVIK_LlaveActual

        Call Inicia_campos()
        Call Buscar()

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Call Imprimir()
    End Sub

    Private Sub Buscar()
        Dim ssql As String
        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand

        ' The connection is opened outside the Try, and Finally closes it even when Fill throws;
        ' the exception still propagates and skips the binding below.
        Call Abre_Coneccion(False)
        Try

        ssql = "exec TORVEREX_obrapresuppar_VerPartidas @Cliente, @Empresa, @IdPpto, @Grupo, @Partida, @Nombre"
        cmd = New SqlCommand(ssql, Conn)
        ' If() turns a Nothing global into an empty string before it is sent.
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@IdPpto", wIdPpto)
        ' Both IIf branches yield the box's text, so a blank box is sent as "".
        cmd.Parameters.AddWithValue("@Grupo", IIf(TxtGrupo.Text <> "", TxtGrupo.Text, ""))
        cmd.Parameters.AddWithValue("@Partida", IIf(TxtPartida.Text <> "", TxtPartida.Text, ""))
        cmd.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))

        da = New SqlDataAdapter(cmd)
        da.Fill(ds, "Partidas")

        Finally
            Call Cierra_Coneccion()
        End Try

        ' Binding happens after the connection is closed; the DataSet holds its own copy of the
        ' rows.
        DGVBuscar.DataSource = ds.Tables("Partidas")
        DGVBuscar.Refresh()

    End Sub

    Private Sub Imprimir()
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim FrmReportes As FormInformes = New FormInformes()
        Dim ConInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim logOnInfo As TableLogOnInfo

        rpt.Load(VELTEVIK_RutaInformes & "\Lis_PartidasPresupuesto.rpt")

        ' Each table's logon is also replaced, and its Location is rewritten to
        ' database.dbo.table, so the report reads from the configured database.
        rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        For Each table In rpt.Database.Tables
            ConInfo.ServerName = VELTEVIK_Conn_ftp
            ConInfo.DatabaseName = VELTEVIK_Conn_bdatos
            ConInfo.UserID = VELTEVIK_Conn_usuario
            ConInfo.Password = VELTEVIK_Conn_clave
            logOnInfo = table.LogOnInfo
            logOnInfo.ConnectionInfo = ConInfo
            table.ApplyLogOnInfo(logOnInfo)

            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        ' These mirror the grid filters so the printout matches the list; note that TxtPartida
        ' maps to the report's @Codigo.
        rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        rpt.SetParameterValue("@IdPpto", wIdPpto)
        rpt.SetParameterValue("@Grupo", TxtGrupo.Text)
        rpt.SetParameterValue("@Codigo", TxtPartida.Text)
        rpt.SetParameterValue("@Nombre", TxtNombre.Text)

        FrmReportes.CrystalReportViewer1.ReportSource = rpt
        ' Blocks until the viewer closes; the viewer is disposed before the report is closed.
        FrmReportes.ShowDialog()
        FrmReportes.Dispose()
        rpt.Close()
        rpt.Dispose()

    End Sub

    Private Sub Inicia_campos()

        TxtNombre.Text = ""
        TxtPartida.Text = ""
        TxtGrupo.Text = ""

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Dim wForm As New FormEInicioPartida

        ' Both checks are needed: CurrentCell is Nothing on an empty grid, and Selected is False
        ' when the current cell isn't highlighted.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' Key order for this form is LlaveActual = wIdPpto, LlaveActual2 = Partida,
                ' LlaveActual3 = CodigoArea, LlaveActual4 = 0.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = wIdPpto
                VELTEVIK_LlaveActual2 = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = DGVBuscar.Item("CodigoArea", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual4 = 0

                wForm.ShowDialog()
            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        Call Editar()

    End Sub

    Private Sub Editar()

        Dim wForm As New FormEPartidasSub

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                ' Here the order is reversed from ButtonSeleccionar: LlaveActual = Partida,
                ' LlaveActual2 = wIdPpto.
                VELTEVIK_LlaveActual = DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = wIdPpto
                wForm.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' A double-click re-runs the search rather than opening the row.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Call Buscar()
    End Sub

    Private Sub ButtonActualizarPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizarPpto.Click
        ' Val takes the leading numeric part, so "125" gives 125 and a non-numeric key gives 0.
        Recalcula_Presupuesto(CLng(Val(wIdPpto)))
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim wForm As New FormAAyuda

        ' The help form is non-modal, so both forms stay usable at the same time.
        VELTEVIK_LlaveActual = "FormEPresupuestoPartidas"
        wForm.Show()
    End Sub
End Class
