' Lists the follow-up activities of the current client, company and obra for a date range, state
' and responsible person, and prints the list as a report. Load sets a seven-day range from
' VELTEVIK_Fecha and a starting state, then calls Buscar. Buscar runs the stored procedure, drops
' the rows whose FAgendada falls outside the range, sorts them and keeps the result in MOD_Lista,
' which Imprimir gives to the report as it is. A double-click passes the row's keys through the
' shared VELTEVIK_ fields to the edit form, then searches again.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class FormVentaSeguimientoLisAct1
    ' The sales follow-up activities of the current obra scheduled between two dates, listed and
    ' printed.
    Public MOD_AccionActual As String
    Private MOD_Lista As New DataTable

    Private Sub FormVentaSeguimientoLisAct1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVentaSeguimientoLisAct1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is a copy taken at load, so the "Editar" that the double-click later writes to
        ' VELTEVIK_AccionActual does not change it.
        MOD_AccionActual = VELTEVIK_AccionActual
        DTPDesde.Value = VELTEVIK_Fecha
        ' Buscar compares dates only, so the range takes in all of both end days, eight calendar
        ' days in all.
        DTPHasta.Value = VELTEVIK_Fecha.AddDays(7)
        ' The blank item at index 0 sends "" as @EstadoLin. Index 1 makes aEstadoDoc(1) the
        ' starting filter.
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 1
        ' The grid uses only its designer columns, and the double-click reads the columns named
        ' IdSeg and IdSegDet.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim dt As New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_VentaSeguimientoDet_BuscarAct @Cliente,@Empresa,@Obra,@EstadoLin,@Responsable,@Desde,@Hasta", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        da.SelectCommand.Parameters.AddWithValue("@EstadoLin", ComboEstado.Text)
        da.SelectCommand.Parameters.AddWithValue("@Responsable", Trim(TxtResponsable.Text))
        da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        ' If the fill fails, the error is shown and the code goes on with an empty or partly
        ' filled table, so the connection is still closed.
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The scheduled date range is applied here as well, so it holds whatever the procedure returns.
        If dt.Columns.Contains("FAgendada") Then
            ' Rows with a null or non-date FAgendada are kept. For example, with a range ending on
            ' day 17, a row scheduled at 09:00 on day 18 has the date 18 > 17 and is deleted.
            For i As Integer = dt.Rows.Count - 1 To 0 Step -1
                If IsDate(dt.Rows(i)("FAgendada")) Then
                    If CDate(dt.Rows(i)("FAgendada")).Date < DTPDesde.Value.Date Or CDate(dt.Rows(i)("FAgendada")).Date > DTPHasta.Value.Date Then dt.Rows(i).Delete()
                End If
            Next
            ' This commits the deletions, so the marked rows leave the table before it is sorted
            ' and copied.
            dt.AcceptChanges()
            dt.DefaultView.Sort = "FAgendada"
            ' ToTable returns a new table in sorted order, so MOD_Lista and the report get the
            ' sorted rows and not only a sorted view.
            dt = dt.DefaultView.ToTable()
        End If
        ' When the result has no FAgendada column, the rows stay unfiltered and in procedure
        ' order.
        MOD_Lista = dt
        DGVBuscar.DataSource = dt
    End Sub

    ' The report lists the rows on screen, with the criteria as its parameters.
    Private Sub Imprimir()
        Dim Reporte As New ReportDocument
        Dim Formulario As New FormInformes
        Try
            Reporte.Load(VELTEVIK_RutaInformes & "\Lis_SeguimientoAct.rpt")
            ' This is the name given to the table that the report reads its rows from.
            MOD_Lista.TableName = "Actividades"
            Reporte.SetDataSource(MOD_Lista)
            ' The parameters are read from the controls at print time, while the rows come from
            ' the last Buscar.
            Reporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Reporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Reporte.SetParameterValue("@Obra", VELTEVIK_Obra)
            Reporte.SetParameterValue("@Estado", ComboEstado.Text)
            Reporte.SetParameterValue("@Responsable", Trim(TxtResponsable.Text))
            Reporte.SetParameterValue("@Desde", DTPDesde.Value.Date)
            Reporte.SetParameterValue("@Hasta", DTPHasta.Value.Date)
            Formulario.Desplegar(Reporte)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    ' Opens the follow-up of the chosen activity.
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' There is no current cell when the grid is empty.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim f As New FormVentaSeguimientoE
        VELTEVIK_AccionActual = "Editar"
        ' An empty cell becomes "" and Val turns it into key 0.
        VELTEVIK_LlaveActual = Val(DGVBuscar.Item("IdSeg", Fila).Value & "")
        VELTEVIK_LlaveActual2 = Val(DGVBuscar.Item("IdSegDet", Fila).Value & "")
        f.ShowDialog()
        ' The list is searched again after the edit form closes, so changes made there show up.
        Buscar()
    End Sub
End Class
