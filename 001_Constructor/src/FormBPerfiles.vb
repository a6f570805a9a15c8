' Lists profiles from a stored procedure in a grid and opens an editor to create or change one, or
' returns the chosen profile to the caller. State travels through shared VELTEVIK_ variables. The
' action and key go to the editor, and a chosen profile goes back to the caller. Activated runs
' the search again each time the form regains focus, for example after the editor dialog closes.
' KeyBuscar then scrolls the grid back to the last edited profile. Option Compare Text makes the
' string tests here case-insensitive, so "seleccionar" matches "Seleccionar".
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBPerfiles

    Public MOD_AccionActual As String
    Public KeyBuscar As String
    ''' <summary>
    ''' Set when a search fails: the error box takes focus, so the next Activated would search and
    ''' fail again. The flag skips that one reactivation.
    ''' </summary>
    Private OmitirActivado As Boolean

    Private Sub FormBPerfiles_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '---------------------------------------------------
        'Activated
        '---------------------------------------------------
        If OmitirActivado Then
            OmitirActivado = False
            Exit Sub
        End If
        Buscar()
    End Sub

    Private Sub FormBPerfiles_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBPerfiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------
        ' Carga 
        '------------------------------------------------------------------------
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        '-------------------------------------------------
        ' Valida y llama Editar
        '----------------------------------------
        Editar("Editar")
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        '-------------------------------------------------
        ' Valida y llama Nuevo
        '----------------------------------------
        Nuevo()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        '-------------------------------------------------
        ' Valida y llama Seleccionar
        '----------------------------------------
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        '-------------------------------------------------
        ' Llama seleccionar o editar
        '------------------------------------------------------
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()
        '-------------------------------------------------
        ' Abre Formulario
        '-------------------------------------------------
        Dim F As New FormEPerfiles
        ' The key is cleared so the editor starts blank. KeyBuscar keeps its previous value, so
        ' the grid still returns to the last edited row.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Nothing happens unless a current cell exists and is selected. Any Param other than "Editar"
    ''' or "Seleccionar" is also ignored.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim F As New FormEPerfiles

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = Me.DGVBuscar.Item("Perfil", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Remembered so that Buscar, run by Activated when the dialog closes, can find
                    ' this profile again.
                    KeyBuscar = Me.DGVBuscar.Item("Perfil", DGVBuscar.CurrentCell.RowIndex).Value
                    F.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' The chosen profile is handed back through VELTEVIK_varstr1 before closing.
                    VELTEVIK_varstr1 = Me.DGVBuscar.Item("Perfil", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        '------------------------------------------------------------------------
        ' Realiza Busqueda
        '-----------------------------------
        Dim sql As String
        Dim da As SqlDataAdapter
        Dim bs As BindingSource
        Dim dt As DataTable
        Dim Pos As Integer
        ' arma comando
        Abre_Coneccion(False)
        sql = "exec TORVEREX_admin_perfil_buscar @Cliente"
        da = New SqlDataAdapter(sql, Conn)
        ' A Nothing client becomes an empty string, so the parameter always has a value.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        bs = New BindingSource
        dt = New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            ' The error leaves dt empty, and the grid is bound to that empty table below.
            OmitirActivado = True
            MsgBox(ex.ToString)
        End Try
        ' Placed after Try so the connection closes whether or not Fill failed.
        Cierra_Coneccion()
        ' Llena Grid
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        ' Bus. de la Llave
        If KeyBuscar <> "" Then
            ' Find returns -1 when no row has that Perfil. The scroll is then skipped, since a
            ' negative row index is invalid.
            Pos = bs.Find("Perfil", KeyBuscar)
            bs.Position = Pos
            ' Rebinding to bs, not its table, lets the grid's current row follow bs.Position.
            DGVBuscar.DataSource = bs
            If Pos >= 0 Then
                If Pos >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
        'Activa botones 
        ButtonEditar.Enabled = True
    End Sub

    Private Sub Inicia_campos()
        '------------------------------------------------------------------------
        ' Inicia valores de Arranque del Formulario
        '-----------------------------------
        ButtonEditar.Enabled = False
        ' With full-row single selection, a selected current cell means its whole row is selected.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
    End Sub

    Private Sub Inicia_Usuario()
        ' When Valida_Usuario returns False for these arguments, the user cannot create profiles.
        If Valida_Usuario("A5", 2) = False Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim F As New FormAAyuda
        ' The help screen reads this form's name from VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = "FormBPerfiles"
        F.Show()
    End Sub
End Class
