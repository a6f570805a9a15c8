' Maintains the company's specific taxes and, when opened to choose, hands one back to the caller.
' Load copies the shared action and fills the grid through Buscar. Clicking a row copies it into
' the edit fields. Grabar and Eliminar send those fields to stored procedures and then call Buscar
' again, so the grid shows the change. Grabar leaves the saved type in KeyBuscar, which Buscar
' uses to bring that row into view. Option Compare Text makes every string comparison here ignore
' case, so an action of "seleccionar" counts as "Seleccionar".
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBImpEspecifico

    ''' <summary>
    ''' Fixes the screen's mode for its life; ButtonSeleccionar shows, and double-click picks, only
    ''' when it is "Seleccionar".
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Type of the row to bring into view after a reload; empty means no row is sought.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormBImpEspecifico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBImpEspecifico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------
        ' Carga: impuestos especificos
        '------------------------------------------------------------------------
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        ' Columns are not built from the result, so the reads by Tipo, Recupera, Porcentaje and
        ' Cuenta rely on columns defined on the grid itself.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ComboRecupera.Text = "Si"
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Nuevo only clears the fields; nothing is stored until Grabar, which saves under whatever
        ' type is typed by then.
        TxtTipo.Text = ""
        TxtPorcentaje.Text = ""
        TxtCuenta.Text = ""
        ComboRecupera.Text = "Si"
        TxtTipo.Focus()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        ' A click on the column header row arrives with RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Concatenating "" turns a DBNull or Nothing cell into an empty string, so the assignment
        ' to Text does not fail.
        TxtTipo.Text = DGVBuscar.Item("Tipo", e.RowIndex).Value & ""
        ComboRecupera.Text = DGVBuscar.Item("Recupera", e.RowIndex).Value & ""
        TxtPorcentaje.Text = DGVBuscar.Item("Porcentaje", e.RowIndex).Value & ""
        TxtCuenta.Text = DGVBuscar.Item("Cuenta", e.RowIndex).Value & ""
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Seleccionar()
        End If
    End Sub

    ''' <summary>
    ''' Without a current cell, as on an empty grid, nothing is handed back and the form stays open;
    ''' otherwise the row of the current cell is used, whatever column it is in.
    ''' </summary>
    Private Sub Seleccionar()
        ' Hands back: type in varstr1, recoverable (Si/No) in varstr2, account in varstr3, percentage in varnum1.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
            VELTEVIK_varstr1 = DGVBuscar.Item("Tipo", Fila).Value & ""
            VELTEVIK_varstr2 = DGVBuscar.Item("Recupera", Fila).Value & ""
            VELTEVIK_varstr3 = DGVBuscar.Item("Cuenta", Fila).Value & ""
            ' A Porcentaje cell that is empty or DBNull is not numeric and gives 0, where CDbl
            ' would throw.
            VELTEVIK_varnum1 = If(IsNumeric(DGVBuscar.Item("Porcentaje", Fila).Value), CDbl(DGVBuscar.Item("Porcentaje", Fila).Value), 0)
            ' Closes only after the shared values are set, so they are ready once the caller's
            ' ShowDialog returns.
            Me.Close()
        End If
    End Sub

    Private Sub Grabar()
        ' Both checks run before any connection is opened, so a blank type or a non-numeric
        ' percentage never reaches the database.
        If Trim(TxtTipo.Text) = "" Then
            MsgBox("Debe ingresar el tipo de impuesto.")
            Exit Sub
        End If
        If Not IsNumeric(TxtPorcentaje.Text) Then
            MsgBox("El porcentaje debe ser numérico.")
            Exit Sub
        End If
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_ImpEspecifico_Grabar @Cliente,@Empresa,@Tipo,@Recupera,@Porcentaje,@Cuenta"
            ' If(…, "") sends an empty string when the shared client or company is Nothing.
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Tipo", Trim(TxtTipo.Text))
            Cmd.Parameters.AddWithValue("@Recupera", ComboRecupera.Text)
            Cmd.Parameters.AddWithValue("@Porcentaje", CDbl(TxtPorcentaje.Text))
            Cmd.Parameters.AddWithValue("@Cuenta", Trim(TxtCuenta.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after the Try whether or not the procedure failed, so the connection is released on
        ' both paths and the grid is reloaded either way.
        Cierra_Coneccion()
        ' Set before Buscar so the reloaded grid scrolls to the row just stored.
        KeyBuscar = Trim(TxtTipo.Text)
        Buscar()
    End Sub

    Private Sub Eliminar()
        If Trim(TxtTipo.Text) = "" Then Exit Sub
        ' Only an explicit Yes deletes.
        If MsgBox("¿Elimina " & TxtTipo.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_ImpEspecifico_Eliminar @Cliente,@Empresa,@Tipo"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Tipo", Trim(TxtTipo.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' KeyBuscar is left as it was, so Buscar still positions on the last saved type if it is
        ' still listed.
        TxtTipo.Text = ""
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim da As SqlDataAdapter
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Dim Pos As Integer
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_ImpEspecifico_Buscar @Cliente,@Empresa", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' If Fill failed, dt has no columns and no position is sought; when no row matches, Find
        ' returns -1 and the first row stays current.
        If KeyBuscar <> "" And dt.Columns.Contains("Tipo") Then
            Pos = bs.Find("Tipo", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub
End Class
