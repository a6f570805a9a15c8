' Lists email follow-up records for the current client and company, optionally filtered by the
' state chosen in ComboEstado, and opens FormVentaSeguimientoEmail to create or edit one. It talks
' to that dialog only through shared VELTEVIK_ variables. The action and key are set before
' ShowDialog, and in selection mode the chosen row's Asunto and Parrafo1 are written back before
' this form closes. Load fills the combo before the first Buscar, which reads its text. Option
' Compare Text makes the action string checks case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormSeguimientoEmailB
    ''' <summary>
    ''' MOD_AccionActual fixes the form's mode. KeyBuscar holds the Id of the last edited row so a
    ''' reload can return to it; empty means no row.
    ''' </summary>
    Public MOD_AccionActual, KeyBuscar As String
    Private BuscarFallo As Boolean

    ''' <summary>
    ''' The grid reloads every time the form regains focus, except right after a failed search, so edits made in the dialog show up.
    ''' </summary>
    Private Sub FormBObras_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If BuscarFallo Then
            ' Cleared here so that only the one activation after a failure is skipped.
            BuscarFallo = False
        Else
            Buscar()
        End If
    End Sub

    Private Sub FormBObras_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBObras_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' VELTEVIK_AccionActual is copied here because Nuevo and Editar overwrite it before opening the
        ' editor, and selection mode must last for the life of this form.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' In selection mode a double-click picks the row; otherwise it opens the row for editing.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()
        Dim Formulario As New FormVentaSeguimientoEmail
        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 tells the dialog there is no existing record.
        VELTEVIK_LlaveActual = 0
        Formulario.ShowDialog()
        Buscar()
    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim Formulario As New FormVentaSeguimientoEmail
        ' Nothing happens unless a current cell exists and is selected; with the full-row, single
        ' selection set in Inicia_campos, that means one row is chosen.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Editar does not reload the grid itself: closing the dialog reactivates this
                    ' form, whose Activated handler calls Buscar, and Buscar uses KeyBuscar to
                    ' move back to this row.
                    KeyBuscar = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                    Formulario.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' Selection mode hands the subject and first paragraph back through shared
                    ' variables for the caller to read once this form closes.
                    VELTEVIK_varstr1 = DGVBuscar.Item("Asunto", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar.Item("Parrafo1", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        Dim sql As String
        Dim Adaptador As SqlDataAdapter
        Dim Fuente As BindingSource
        Dim Data_table As DataTable
        Abre_Coneccion(False)
        sql = "TORVEREX_VentaSeguimientoEmail_Buscar @Cliente,@Empresa"
        sql = sql & ",@Estado"
        Adaptador = New SqlDataAdapter(sql, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' An empty combo text, such as the blank first entry, is sent as an empty string.
        Adaptador.SelectCommand.Parameters.AddWithValue("@Estado", CStr(IIf(ComboEstado.Text <> "", ComboEstado.Text, "")))
        Fuente = New BindingSource
        Data_table = New DataTable
        Try
            Adaptador.Fill(Data_table)
            Fuente.DataSource = Data_table
        Catch ex As Exception
            ' A failed fill still binds an empty table below. The flag stops the reactivation that
            ' follows the error box from searching again at once.
            BuscarFallo = True
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Fuente.DataSource
        DGVBuscar.Refresh()
        ' The grid is rebound to the BindingSource only when a key is kept, so that Position makes
        ' that row current. Find gives -1 when the Id is missing, and then no scroll happens.
        If KeyBuscar <> "" Then
            Dim kpos As Integer = Fuente.Find("Id", KeyBuscar)
            Fuente.Position = kpos
            DGVBuscar.DataSource = Fuente
            If kpos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = kpos
            End If
        End If
        ButtonEditar.Enabled = True
    End Sub

    Private Sub Imprimir()

    End Sub

    Private Sub Inicia_campos()
        Llena_ComboEstado()
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
    End Sub

    Private Sub Inicia_Usuario()

    End Sub

    Private Sub Llena_ComboEstado()
        Dim DtsClien As DataSet
        Dim DtaClien As SqlDataAdapter
        Dim Clien As DataRow
        Dim sql As String
        Abre_Coneccion(False)
        DtsClien = New DataSet
        sql = "exec TORVEREX_VentaGlosas_buscar @Cliente,@Empresa," & 3
        DtaClien = New SqlDataAdapter(sql, Conn)
        DtaClien.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DtaClien.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DtaClien.Fill(DtsClien, "Nombre")
        ' A blank row at index 0 makes the combo offer an empty choice first, which Buscar passes
        ' as an empty state. The "nombre" lookup finds the "Nombre" table because the names differ
        ' only by case.
        Clien = DtsClien.Tables("nombre").NewRow()
        Clien("nombre") = ""
        DtsClien.Tables("nombre").Rows.InsertAt(Clien, 0)
        ComboEstado.DataSource = DtsClien.Tables("Nombre")
        ComboEstado.DisplayMember = "Nombre"
        ComboEstado.ValueMember = "Nombre"
    End Sub


End Class
