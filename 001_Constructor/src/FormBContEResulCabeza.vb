' Lists result header rows from a stored procedure, filtered by client, company, year and an
' optional name. From that list the user can create or edit a header in a dialog, or open a
' results form for the chosen row. In "Seleccionar" mode the user can instead pick a row, which
' returns its id and name in shared variables and closes the form. Dialogs receive their mode and
' key through shared VELTEVIK_ variables set just before they are shown. The grid reloads each
' time the form is activated and reselects the last opened row by its key.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormBContEResulCabeza
    ''' <summary>
    ''' Mode captured at load; "Seleccionar" shows the select button and makes a double-click pick
    ''' the row instead of opening it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the last row opened, which Buscar uses to reselect and scroll back to that row; an
    ''' empty string skips reselection.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' Activated fires again when a modal dialog closes, so edits appear in the grid right away; it
    ''' also fires on first show, so Buscar runs after Load as well.
    ''' </summary>
    Private Sub FormBContEResulCabeza_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBContEResulCabeza_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBContEResulCabeza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The mode is copied at load because Nuevo and Editar overwrite VELTEVIK_AccionActual before
        ' opening their dialogs.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Dim f As New FormEContEResulCabeza
        ' CurrentCell is Nothing when the grid is empty, and nothing happens unless a cell is
        ' selected.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                ' The key is stored in both the shared variable for the dialog and KeyBuscar, so
                ' the next reload returns to this row.
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdERCabeza", _
                DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar.Item("IdERCabeza", _
                DGVBuscar.CurrentCell.RowIndex).Value
                f.ShowDialog()
                f.Dispose()
            End If
        End If
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
    Private Sub Nuevo()
        Dim f As New FormEContEResulCabeza
        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 marks a new record; KeyBuscar is left unchanged, so the previously opened row is
        ' reselected afterwards.
        VELTEVIK_LlaveActual = 0
        f.ShowDialog()
        f.Dispose()
    End Sub
    ''' <summary>
    ''' "Editar" opens the results form for the row's id and name; "Seleccionar" returns them in
    ''' VELTEVIK_varnum1 and VELTEVIK_varstr1 and closes; any other value does nothing.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim f As New FormBContEResultado
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdERCabeza", _
                    DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("nombre", _
                    DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdERCabeza", _
                    DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()
                    f.Dispose()
                Else
                    If Param = "Seleccionar" Then
                        VELTEVIK_varnum1 = DGVBuscar.Item("IdERCabeza", _
                          DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr1 = DGVBuscar.Item("nombre", _
                          DGVBuscar.CurrentCell.RowIndex).Value
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim cadena_busqueda As String
        cadena_busqueda = "exec TORVEREX_ContEResultadoCabeza_buscar @Cliente,@Empresa,@Anio "
        cadena_busqueda = cadena_busqueda & ",@Nombre"
        Dim PlDA As New SqlDataAdapter(cadena_busqueda, Conn)
        PlDA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        PlDA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' For example, a VELTEVIK_Fecha in 2023 passes "2023".
        PlDA.SelectCommand.Parameters.AddWithValue("@Anio", CStr(Year(VELTEVIK_Fecha)))
        PlDA.SelectCommand.Parameters.AddWithValue("@Nombre", CStr(IIf(TxtNombre.Text <> "", TxtNombre.Text, "")))
        Dim bs = New BindingSource(), pnltable As DataTable = New DataTable()
        Try
            ' If Fill fails, the error is shown and bs.DataSource stays Nothing, so the grid is
            ' cleared and reselection is skipped.
            PlDA.Fill(pnltable)
            bs.DataSource = pnltable
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs after the Try block, so the connection is closed whether or not Fill failed.
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> "" AndAlso bs.DataSource IsNot Nothing Then
            Dim Indice As Integer
            ' Find returns -1 when the key is absent. For example, if the key matches the third
            ' row, Indice is 2 and that row scrolls to the top.
            Indice = bs.Find("IdERcabeza", KeyBuscar)
            bs.Position = Indice
            ' Binding to the BindingSource lets the grid's current row follow bs.Position.
            DGVBuscar.DataSource = bs
            If Indice >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Indice
            End If
        End If
        ' Edit stays disabled from Inicia_campos until the first search has run, even if that
        ' search failed.
        ButtonEditar.Enabled = True
    End Sub
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
    End Sub
    Private Sub Inicia_Usuario()
        ' When the check with "H15" and 2 returns False, creating headers is blocked, but editing
        ' and viewing remain available.
        If Valida_Usuario("H15", 2) = False Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVer.Click
        Editar("Editar")
    End Sub


    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        'ayuda contable
        Dim fpop As New FormAAyuda
        ' LlaveActual is reused here to pass this form's name to the help window, which opens
        ' modeless.
        VELTEVIK_LlaveActual = "FormBContEResulCabeza"
        fpop.Show()
    End Sub
End Class
