' Shows quoted request lines from the TORVEREX_compscdetalle_seleccionar procedure in a grid,
' filtered by the session globals and the filter boxes, and hands the chosen row back through the
' shared globals. Load copies the current action and key into fields, clears the filters and runs
' the query. Buscar runs again from the button, on every activation, and after the class lookup,
' which returns its choice through the same globals. Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text

''' <summary>
''' Lookup dialog that returns the chosen quoted line to the caller through the shared VELTEVIK_var
''' globals and then closes.
''' </summary>
Public Class FormBCompraSCRecursos
    Public wtipo As String
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Public widper As Long

    ''' <summary>
    ''' Runs each time the window regains focus, e.g. after the class lookup closes, refreshing
    ''' the grid without pressing Buscar.
    ''' </summary>
    Private Sub FormBCompraSCRecursos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBCompraSCRecursos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraSCRecursos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' widper is Long, so VELTEVIK_LlaveActual must hold a number here or the conversion throws.
        widper = VELTEVIK_LlaveActual
        ' The same key is kept as text in wtipo, next to the numeric copy.
        wtipo = VELTEVIK_LlaveActual
        ' While KeyBuscar is empty, Buscar skips its block that jumps to a remembered row.
        KeyBuscar = ""

        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Seleccionar()
    End Sub

    Private Sub Buscar()
        ' The Finally below closes the connection even when Fill throws.
        Abre_Coneccion(False)
        Dim wsql As String

        wsql = "exec TORVEREX_compscdetalle_seleccionar @Cliente,@Empresa,@Obra,@IdPer,@IdRec,@Nombre,@Clase,@NombreClase,@NroSCObra"

        Dim cmd As New SqlClient.SqlCommand(wsql, Conn)
        cmd.Parameters.Add("@Cliente", SqlDbType.VarChar).Value = CStr(VELTEVIK_Cliente)
        cmd.Parameters.Add("@Empresa", SqlDbType.VarChar).Value = CStr(VELTEVIK_Empresa)
        cmd.Parameters.Add("@Obra", SqlDbType.VarChar).Value = CStr(VELTEVIK_Obra)
        cmd.Parameters.Add("@IdPer", SqlDbType.BigInt).Value = widper
        cmd.Parameters.Add("@IdRec", SqlDbType.VarChar).Value = TxtIdRec.Text
        cmd.Parameters.Add("@Nombre", SqlDbType.VarChar).Value = TxtNombre.Text
        cmd.Parameters.Add("@Clase", SqlDbType.VarChar).Value = TxtClase.Text
        cmd.Parameters.Add("@NombreClase", SqlDbType.VarChar).Value = TxtNombreClase.Text
        ' Val reads only the leading number, so "12abc" becomes 12 and an empty or non-numeric box
        ' becomes 0.
        cmd.Parameters.Add("@NroSCObra", SqlDbType.Float).Value = Val(TxtNroSCObra.Text)


        Dim da As New SqlClient.SqlDataAdapter(cmd)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Finally
            Cierra_Coneccion()
        End Try
        bs.DataSource = dt
        ' The grid binds to the bare DataTable here and is rebound to the BindingSource only when
        ' a row has to be found by key.
        DGVBuscar.DataSource = bs.DataSource


        If KeyBuscar <> "" Then
            Dim i As Integer
            ' Find returns -1 when no IdSCotDetalle matches, which the guard below checks before
            ' scrolling.
            i = bs.Find("IdSCotDetalle", KeyBuscar)
            bs.Position = i
            DGVBuscar.DataSource = bs

            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        ' The Integer 0 is converted to the text "0", which Val turns back into 0 in Buscar.
        TxtNroSCObra.Text = 0
        ' With single full-row selection, the CurrentCell.Selected check in Seleccionar is true
        ' only for the highlighted row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub Seleccionar()
        ' CurrentCell is Nothing when the query returned no rows.
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar Recurso.")
            Exit Sub
        End If

        ' A row can be current without being highlighted, for example after the user clears the
        ' selection, and such a row is refused.
        If DGVBuscar.CurrentCell.Selected = True Then
            ' Every column is read by name from the current row, so each of these column names
            ' must exist in the procedure's result.
            VELTEVIK_varstr1 = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_varstr4 = DGVBuscar.Item("UniEmbalaje", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_varnum1 = DGVBuscar.Item("IdSDetalle", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_varnum2 = DGVBuscar.Item("IdSCotDetalle", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_varnum3 = DGVBuscar.Item("Cantidad", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_varnum4 = DGVBuscar.Item("Factor", DGVBuscar.CurrentCell.RowIndex).Value
            VELTEVIK_varnum5 = DGVBuscar.Item("Precio", DGVBuscar.CurrentCell.RowIndex).Value
            Me.Close()
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim MyForm As New FormERecursosClase()
        ' Clearing the return slots first means the filter boxes get empty text unless the class
        ' dialog writes new values.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' This overwrites the shared action, but this form keeps its own copy in MOD_AccionActual
        ' from Load.
        VELTEVIK_AccionActual = "Seleccionar"
        MyForm.ShowDialog()


        TxtClase.Text = VELTEVIK_varstr1
        TxtNombreClase.Text = VELTEVIK_varstr2
        Buscar()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim MyAyudaForm As New FormAAyuda()
        ' The help window is shown modelessly and is keyed by this form's name, which overwrites
        ' the key this form read in Load.
        VELTEVIK_LlaveActual = "FormBCompraSCRecursos"
        MyAyudaForm.Show()
    End Sub
End Class
