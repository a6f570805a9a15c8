' Lists the companies of the current client and, depending on the mode the caller left in the
' shared action global, either opens the company editor or returns the chosen company code. The
' grid is filled on every activation rather than at load, which also covers the first showing and
' each return from the editor dialog. Editar passes its action and key to the editor through the
' same globals. It also stores the key in KeyBuscar so that the next reload scrolls back to that
' company. In selection mode the new and edit buttons are hidden, and a double-click selects
' instead of editing.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBEmpresas

    ''' <summary>
    ''' Mode captured at load. Editar overwrites the shared global with "Editar" before it opens the
    ''' editor, so this copy is what keeps the form's own mode.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Company code to scroll to after a reload; empty means no repositioning.
    ''' </summary>
    Public KeyBuscar As String

    ''' <summary>
    ''' Runs again after the FormEEmpresas dialog closes, so new or edited companies appear.
    ''' </summary>
    Private Sub FormBEmpresas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBEmpresas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBEmpresas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        ' Only the grid's own columns are shown, so it must have a column named Empresa for Editar
        ' and Buscar to read the code.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        ButtonNuevo.Visible = (MOD_AccionActual <> "Seleccionar")
        ButtonEditar.Visible = (MOD_AccionActual <> "Seleccionar")
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Dim F As New FormEEmpresas
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        ' KeyBuscar is left as it was, so after the dialog the list returns to the last edited
        ' company, if there is one.
        F.ShowDialog()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim F As New FormEEmpresas
        ' Without a current cell, e.g. when the list is empty, neither action runs.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If Param = "Editar" Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("Empresa", DGVBuscar.CurrentCell.RowIndex).Value & ""
                KeyBuscar = VELTEVIK_LlaveActual
                F.ShowDialog()
            ElseIf Param = "Seleccionar" Then
                ' The chosen company code goes back in VELTEVIK_varstr1.
                VELTEVIK_varstr1 = DGVBuscar.Item("Empresa", DGVBuscar.CurrentCell.RowIndex).Value & ""
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Buscar()
        Dim da As SqlDataAdapter
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Dim Pos As Integer
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_mempresas_Buscar @Cliente", Conn)
        ' If turns a Nothing client into an empty string before it is sent.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' Find returns -1 when the key is no longer listed, e.g. for a deleted company, and the
        ' binding position is then left as it is.
        If KeyBuscar <> "" And dt.Columns.Contains("Empresa") Then
            Pos = bs.Find("Empresa", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
        ' Editing needs a row. A failed search also leaves zero rows, which disables the button.
        ButtonEditar.Enabled = (dt.Rows.Count > 0)
    End Sub
End Class
