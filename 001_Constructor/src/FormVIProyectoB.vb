' Lists projects and serves three modes. In one mode it picks a project for another screen; in the
' others it opens a project, or its specific data, for editing. Load reads the mode from
' VELTEVIK_AccionActual, enables Seleccionar or Nuevo only in the matching mode, and fills the
' grid through Buscar. Buscar filters by the code typed in TxtCodProy. Editar either returns the
' chosen row through the VELTEVIK_var globals and closes, or opens a modal editor and then reloads
' the grid. After the reload, Buscar scrolls back to the project just edited through KeyBuscar.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIProyectoB
    ' "Seleccionar" hands the chosen project back; "EditarDatosEspecificos" opens its specific data;
    ' any other mode opens the project itself.
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the id of the project last opened for editing, which Buscar scrolls back to after a
    ''' reload. A value of 0 means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormVIProyectoB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIProyectoB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        ' The grid shows only its designer columns, and Editar reads cells by the names
        ' IdDocumento, NombreProy and CodProy, so those columns must exist.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Under Option Compare Text a mode of "seleccionar" matches as well.
        ButtonSeleccionar.Enabled = (MOD_AccionActual = "Seleccionar")
        ButtonNuevo.Enabled = (MOD_AccionActual = "Nuevo")
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_VIproyecto_Buscar @Cliente,@Empresa,@CodProy", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Spaces around the code are trimmed before it reaches the search.
        da.SelectCommand.Parameters.AddWithValue("@CodProy", Trim(TxtCodProy.Text))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' If the fill failed, bs has no data and the grid ends up empty.
        DGVBuscar.DataSource = bs
        ' The Contains check keeps bs.Find from throwing on a missing column. For example, after
        ' project 42 is edited, Find returns its row (say 17), which becomes current and the first
        ' visible row.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdDocumento") Then
            Dim Pos As Integer = bs.Find("IdDocumento", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Nuevo()
        Dim f As New FormVIProyectoE
        ' The globals are set before ShowDialog so the editor has them when it opens; a key of 0
        ' means no existing project.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        f.ShowDialog()
        ' ShowDialog blocks, so this reload runs only after the editor closes and shows its
        ' changes.
        Buscar()
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' An empty grid has no current cell.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' An empty or DBNull cell gives 0 here instead of an error.
        Dim IdDocumento As Long = Val(DGVBuscar.Item("IdDocumento", Fila).Value & "")
        If Param = "Seleccionar" Then
            ' The callers read the project code from VELTEVIK_varstr2.
            VELTEVIK_varnum1 = IdDocumento
            VELTEVIK_varstr1 = DGVBuscar.Item("NombreProy", Fila).Value & ""
            VELTEVIK_varstr2 = DGVBuscar.Item("CodProy", Fila).Value & ""
            Me.Close()
            Exit Sub
        End If
        ' Remembered so that the Buscar after the dialog returns to this row.
        KeyBuscar = IdDocumento
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = IdDocumento
        If MOD_AccionActual = "EditarDatosEspecificos" Then
            Dim f As New FormVIProyectoEDatosEspecificos
            VELTEVIK_LlaveActual2 = "Proyecto"
            f.ShowDialog()
        Else
            Dim f As New FormVIProyectoE
            f.ShowDialog()
        End If
        Buscar()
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
        ' A double click follows the mode, so in Seleccionar mode it picks the row instead of
        ' opening it.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
End Class
