' Lists escrituras that match the filters and opens them to create, edit or pick one. Load seeds
' the filter controls from shared VELTEVIK_ values and runs Buscar. Nuevo and Editar pass keys to
' FormVIEscrituraE through those globals, set KeyBuscar, show the dialog modally and then call
' Buscar again. Buscar reselects the row whose IdEscritura equals KeyBuscar. In Seleccionar mode
' the chosen id goes back in VELTEVIK_varnum1 and the form closes, and Option Compare Text makes
' the mode tests against "Seleccionar" case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIEscrituraB
    Public MOD_AccionActual As String
    Public KeyBuscar As Long

    Private Sub FormVIEscrituraB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIEscrituraB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        ' The blank first entry is selected at load, so the first search sends empty text for the
        ' state filter.
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.SelectedIndex = 0
        ' The range starts on the first of January of VELTEVIK_Fecha's year; with day and month
        ' both 01, the text converts to the same date in day-first and month-first cultures.
        DTPDesde.Value = "01/01/" & Year(VELTEVIK_Fecha)
        DTPHasta.Value = VELTEVIK_Fecha
        ' Only the grid's designed columns show, and Editar reads cells by the names IdAdmin,
        ' Nombre, IdPer, Rut and IdEscritura, so those columns must exist.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Enabled = (MOD_AccionActual = "Seleccionar")
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_VIEscritura_Buscar @Cliente,@Empresa,@NroEscritura,@Nombre,@Estado,@EstadoAprobado,@Desde,@Hasta,@Proyecto", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@NroEscritura", TxtNroEscritura.Text)
        da.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
        da.SelectCommand.Parameters.AddWithValue("@Estado", ComboEstado.Text)
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        ' The dates are sent as text formatted by the current culture, not as date values.
        da.SelectCommand.Parameters.AddWithValue("@Desde", CStr(DTPDesde.Value))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", CStr(DTPHasta.Value))
        da.SelectCommand.Parameters.AddWithValue("@Proyecto", VELTEVIK_Proyecto & "")
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' KeyBuscar 0 means there is nothing to reselect; an id no longer in the results makes
        ' Find return -1 and the position is left as it is.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdEscritura") Then
            Dim Pos As Integer = bs.Find("IdEscritura", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Nuevo()
        Dim f As New FormVIEscrituraE
        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 together with IdEscritura 0 makes FormVIEscrituraE skip its database read and open
        ' on its defaults.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Escritura"
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = 0
        VELTEVIK_LlaveActual5 = ""
        ' This is cleared before the dialog so that closing it without saving leaves KeyBuscar at
        ' 0; Grabar in FormVIEscrituraE writes the saved id here.
        VELTEVIK_varnum1 = 0
        f.ShowDialog()
        KeyBuscar = VELTEVIK_varnum1
        Buscar()
    End Sub

    Private Sub Editar(ByVal Param As String)
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        If Param = "Editar" Then
            Dim f As New FormVIEscrituraE
            VELTEVIK_AccionActual = "Editar"
            ' The sale key is passed, not the escritura id; FormVIEscrituraE starts with
            ' IdEscritura 0 and finds the escritura through IdAdmin.
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdAdmin", Fila).Value
            VELTEVIK_LlaveActual2 = "Escritura"
            VELTEVIK_LlaveActual3 = DGVBuscar.Item("Nombre", Fila).Value & ""
            VELTEVIK_LlaveActual4 = Val(DGVBuscar.Item("IdPer", Fila).Value & "")
            VELTEVIK_LlaveActual5 = DGVBuscar.Item("Rut", Fila).Value & ""
            ' KeyBuscar is set before the dialog so the refreshed list returns to the same
            ' escritura; Val gives 0 for an empty value.
            KeyBuscar = Val(DGVBuscar.Item("IdEscritura", Fila).Value & "")
            f.ShowDialog()
            Buscar()
        ElseIf Param = "Seleccionar" Then
            ' The picked id is handed back in VELTEVIK_varnum1 before the form closes.
            VELTEVIK_varnum1 = Val(DGVBuscar.Item("IdEscritura", Fila).Value & "")
            Me.Close()
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' A double-click picks the row in Seleccionar mode and edits it otherwise.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
End Class
