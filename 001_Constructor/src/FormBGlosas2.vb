' Maintains the result centres of the current client and company, each a name with a Si or No
' active flag, and returns the chosen name in selection mode. The mode read at load decides
' whether the select button is visible and how the search is filtered. As a result, a selecting
' caller sees only active centres, while maintenance sees all of them. Clicking a row loads the
' name and flag into the edit controls. Each save or delete reloads the list, and after a save
' Buscar scrolls to the saved name through KeyBuscar.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBGlosas2

    Public MOD_AccionActual As String
    Public KeyBuscar As String

    Private Sub FormBGlosas2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBGlosas2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------
        ' Carga: centros de resultado
        '------------------------------------------------------------------------
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        TxtCResultado.Text = ""
        ' A new centre starts as active.
        ComboActivo.Text = "Si"
        TxtCResultado.Focus()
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
        If e.RowIndex < 0 Then Exit Sub
        TxtCResultado.Text = DGVBuscar.Item("CResultado", e.RowIndex).Value & ""
        ' The stored flag text is copied into the combo as it is; Grabar later replaces anything
        ' that is neither Si nor No.
        ComboActivo.Text = DGVBuscar.Item("Activo", e.RowIndex).Value & ""
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Seleccionar()
        End If
    End Sub

    Private Sub Seleccionar()
        ' The chosen result centre goes back in VELTEVIK_varstr1.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            VELTEVIK_varstr1 = DGVBuscar.Item("CResultado", DGVBuscar.CurrentCell.RowIndex).Value & ""
            Me.Close()
        End If
    End Sub

    Private Sub Grabar()
        If Trim(TxtCResultado.Text) = "" Then
            MsgBox("Debe ingresar el centro de resultado.")
            Exit Sub
        End If
        ' Under Option Compare Text this check ignores case, so "si" passes and is sent as typed.
        ' An empty value or any other text becomes Si.
        If ComboActivo.Text <> "Si" And ComboActivo.Text <> "No" Then ComboActivo.Text = "Si"
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            ' The centre name is the only key sent, with no id or earlier name, so renaming a
            ' clicked row sends the new name.
            Cmd.CommandText = "exec TORVEREX_MCResultados_Grabar @Cliente,@Empresa,@CResultado,@Activo"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@CResultado", Trim(TxtCResultado.Text))
            Cmd.Parameters.AddWithValue("@Activo", ComboActivo.Text)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' Set after the Try, so it runs whether or not the save succeeded.
        KeyBuscar = Trim(TxtCResultado.Text)
        Buscar()
    End Sub

    Private Sub Eliminar()
        If Trim(TxtCResultado.Text) = "" Then Exit Sub
        ' Only a Yes answer continues; any other answer leaves the centre in place.
        If MsgBox("¿Elimina " & TxtCResultado.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_MCResultados_Eliminar @Cliente,@Empresa,@CResultado"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@CResultado", Trim(TxtCResultado.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' Only the name box is cleared; the combo keeps the last flag shown.
        TxtCResultado.Text = ""
        Buscar()
    End Sub

    Private Sub Buscar()
        '------------------------------------------------------------------------
        ' Realiza Busqueda: al seleccionar solo los activos, al mantener todos ('')
        '-----------------------------------
        Dim da As SqlDataAdapter
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Dim Pos As Integer
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_MCResultados_Buscar @Cliente,@Empresa,@Activo", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Activo", If(MOD_AccionActual = "Seleccionar", "Si", ""))
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        DGVBuscar.Refresh()
        ' If the saved centre is filtered out, e.g. one saved as No while the form is selecting,
        ' Find returns -1 and the grid keeps its position.
        If KeyBuscar <> "" And dt.Columns.Contains("CResultado") Then
            Pos = bs.Find("CResultado", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Default flag shown before any row is clicked.
        ComboActivo.Text = "Si"
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
    End Sub
End Class
