' Builds one agenda for the current project from two stored procedures, one for sale follow-ups
' and one for prospect activities. Buscar opens the connection once, and for each source Lee
' fetches the rows and Agrega copies them into a single table with fixed columns, skipping rows
' outside the date window. Both sources take the same filters from the form; only the name of the
' state parameter and the date column differ. Editar uses each row's Origen to choose between the
' sale follow-up screen and the prospect screen, then rebuilds the whole agenda.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIAgendaUnificadaB
    ' One agenda for the current project: the follow-up notes of its sales ("Venta") and the
    ' activities of its prospects ("Seguimiento"), by the date they are scheduled for.

    Private Sub FormVIAgendaUnificadaB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIAgendaUnificadaB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPDesde.Value = VELTEVIK_Fecha.AddDays(-30)
        DTPHasta.Value = VELTEVIK_Fecha.AddDays(30)
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    ''' <summary>
    ''' The caller passes the name of the state parameter ("Estado" or "EstadoLin") because the two
    ''' procedures name it differently. Lee relies on Buscar having opened Conn. A failed fill shows
    ''' the error and returns an empty table, which then adds nothing to the agenda.
    ''' </summary>
    Private Function Lee(ByVal Sql As String, ByVal Estado As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@CodProy", VELTEVIK_Proyecto & "")
        da.SelectCommand.Parameters.AddWithValue("@" & Estado, ComboEstado.Text)
        da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' A column the source lacks gives DBNull instead of throwing, so both result shapes fit the
    ''' same agenda columns.
    ''' </summary>
    Private Function Valor(ByVal Fila As DataRow, ByVal Columna As String) As Object
        If Fila.Table.Columns.Contains(Columna) Then Return Fila(Columna)
        Return DBNull.Value
    End Function

    Private Sub Agrega(ByVal Agenda As DataTable, ByVal Origen As String, ByVal Filas As DataTable, ByVal Id As String, ByVal Responsable As String, ByVal Estado As String)
        For Each Fila As DataRow In Filas.Rows
            ' The scheduled date is in FAgenda for sales and in FAgendada for prospects.
            Dim FAgenda As Object = Valor(Fila, IIf(Origen = "Venta", "FAgenda", "FAgendada"))
            If IsDate(FAgenda) Then
                ' The same window as the query is applied again; a row whose date is NULL or not a
                ' date is kept.
                If CDate(FAgenda).Date < DTPDesde.Value.Date Or CDate(FAgenda).Date > DTPHasta.Value.Date Then Continue For
            End If
            ' The values must follow the column order defined in Buscar: Origen, Id, IdPer, Rut,
            ' FAgenda, Fecha, Nombre, Actividad, Responsable, Estado.
            Agenda.Rows.Add(Origen, Valor(Fila, Id), Valor(Fila, "IdPer"), Valor(Fila, "Rut"), FAgenda, Valor(Fila, "Fecha"), Valor(Fila, "Nombre"), Valor(Fila, "Actividad"), Valor(Fila, Responsable), Valor(Fila, Estado))
        Next
    End Sub

    Private Sub Buscar()
        Dim Agenda As New DataTable
        Agenda.Columns.Add("Origen", GetType(String))
        ' Object columns let each source keep its own value types, and let DBNull from Valor go
        ' in.
        Agenda.Columns.Add("Id", GetType(Object))
        Agenda.Columns.Add("IdPer", GetType(Object))
        Agenda.Columns.Add("Rut", GetType(Object))
        Agenda.Columns.Add("FAgenda", GetType(Object))
        Agenda.Columns.Add("Fecha", GetType(Object))
        Agenda.Columns.Add("Nombre", GetType(Object))
        Agenda.Columns.Add("Actividad", GetType(Object))
        Agenda.Columns.Add("Responsable", GetType(Object))
        Agenda.Columns.Add("Estado", GetType(Object))
        Abre_Coneccion(False)
        ' Sales: the IdAdmin opens the sale's follow-up. Prospects: the IdSeg opens the prospect.
        Agrega(Agenda, "Venta", Lee("exec TORVEREX_VIAdminSeguimiento_BuscarAgenda @Cliente,@Empresa,@CodProy,@Estado,@Desde,@Hasta", "Estado"), "IdAdmin", "Usuario", "Estado")
        ' For prospects, Id holds IdSeg, Responsable holds Responsable, and Estado holds
        ' EstadoLin.
        Agrega(Agenda, "Seguimiento", Lee("exec TORVEREX_VISeguimientoDet_BuscarAgenda @Cliente,@Empresa,@CodProy,@EstadoLin,@Desde,@Hasta", "EstadoLin"), "IdSeg", "Responsable", "EstadoLin")
        Cierra_Coneccion()
        Dim bs As New BindingSource
        bs.DataSource = Agenda
        ' Rows from both sources are interleaved by scheduled date.
        bs.Sort = "FAgenda"
        DGVBuscar.DataSource = bs
    End Sub

    Private Sub Editar()
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' Any Origen other than "Venta" opens the prospect screen, which gets the IdSeg and 0 in
        ' VELTEVIK_LlaveActual2.
        If DGVBuscar.Item("Origen", Fila).Value & "" = "Venta" Then
            Dim f As New FormVIAdminSeguim
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Val(DGVBuscar.Item("Id", Fila).Value & "")
            VELTEVIK_LlaveActual2 = "Seguimiento"
            VELTEVIK_LlaveActual3 = DGVBuscar.Item("Nombre", Fila).Value & ""
            VELTEVIK_LlaveActual4 = Val(DGVBuscar.Item("IdPer", Fila).Value & "")
            VELTEVIK_LlaveActual5 = DGVBuscar.Item("Rut", Fila).Value & ""
            f.ShowDialog()
        Else
            Dim f As New FormVISeguimientoE
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Val(DGVBuscar.Item("Id", Fila).Value & "")
            VELTEVIK_LlaveActual2 = 0
            f.ShowDialog()
        End If
        ' No key is kept here, so the rebuilt agenda does not select the edited row again.
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub
End Class
