' Lists the follow-up notes of the current project's sales that are scheduled inside a date
' window, and opens the chosen note's sale for editing. Load sets the window to 30 days on either
' side of VELTEVIK_Fecha and runs Buscar. Buscar calls the stored procedure, drops rows scheduled
' outside the window, sorts by FAgenda and selects the row whose IdSeguim equals KeyBuscar again.
' Editar passes the row's keys to the follow-up screen through the VELTEVIK_ globals, stores the
' row's IdSeguim in KeyBuscar and reloads after the dialog closes, so the edited note stays
' selected.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIAdminSeguimientoB
    ' The follow-up notes of the current project's sales, by the date they are scheduled for.
    Public KeyBuscar As Long

    Private Sub FormVIAdminSeguimientoB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIAdminSeguimientoB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyBuscar = 0
        ' For example, if VELTEVIK_Fecha is 1 May, the window runs from 1 April to 31 May.
        DTPDesde.Value = VELTEVIK_Fecha.AddDays(-30)
        DTPHasta.Value = VELTEVIK_Fecha.AddDays(30)
        ' The blank first entry is selected below, so the first search sends an empty Estado.
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0
        ' Only the designer's columns are shown, so the grid must have columns named IdAdmin,
        ' Nombre, IdPer, Rut and IdSeguim for Editar to read them.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_VIAdminSeguimiento_BuscarAgenda @Cliente,@Empresa,@CodProy,@Estado,@Desde,@Hasta", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@CodProy", VELTEVIK_Proyecto & "")
        da.SelectCommand.Parameters.AddWithValue("@Estado", ComboEstado.Text)
        da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The Catch swallows fill errors, so the connection is closed whether or not the fill
        ' succeeded.
        Cierra_Coneccion()
        ' The scheduled date range is applied here as well, so it holds whatever the procedure returns.
        If dt.Columns.Contains("FAgenda") Then
            ' Rows with a NULL or non-date FAgenda are kept. For example, with a window of 1 April
            ' to 31 May, a row dated 2 June is deleted.
            For i As Integer = dt.Rows.Count - 1 To 0 Step -1
                If IsDate(dt.Rows(i)("FAgenda")) Then
                    If CDate(dt.Rows(i)("FAgenda")).Date < DTPDesde.Value.Date Or CDate(dt.Rows(i)("FAgenda")).Date > DTPHasta.Value.Date Then dt.Rows(i).Delete()
                End If
            Next
            ' AcceptChanges removes the deleted rows for good, so the binding source and Find see
            ' only the rows that were kept.
            dt.AcceptChanges()
            bs.Sort = "FAgenda"
        End If
        DGVBuscar.DataSource = bs
        ' Find returns a position in the sorted view, and that matches the grid row because the
        ' grid is bound to the same BindingSource.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdSeguim") Then
            Dim Pos As Integer = bs.Find("IdSeguim", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    ' Opens the follow-up of the chosen row's sale.
    Private Sub Editar()
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim f As New FormVIAdminSeguim
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Val(DGVBuscar.Item("IdAdmin", Fila).Value & "")
        VELTEVIK_LlaveActual2 = "Seguimiento"
        VELTEVIK_LlaveActual3 = DGVBuscar.Item("Nombre", Fila).Value & ""
        VELTEVIK_LlaveActual4 = Val(DGVBuscar.Item("IdPer", Fila).Value & "")
        VELTEVIK_LlaveActual5 = DGVBuscar.Item("Rut", Fila).Value & ""
        ' This is set before the dialog opens so that the Buscar after it selects this note again.
        KeyBuscar = Val(DGVBuscar.Item("IdSeguim", Fila).Value & "")
        f.ShowDialog()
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
