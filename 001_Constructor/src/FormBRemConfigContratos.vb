' Lists the contract configurations of the session client and company, and either returns one to a
' caller or opens FormERemConfigContratos to create or edit one. In select mode, which a caller
' sets by putting "Seleccionar" in VELTEVIK_AccionActual, a choice writes the row's Uso to
' VELTEVIK_varstr1 and closes the form. In any other mode, double-click edits. Because Activated
' runs Buscar, the list is refreshed after every edit dialog closes and also when the form first
' appears.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormBRemConfigContratos

    ''' <summary>
    ''' Copied at load: the edit screens opened from here overwrite VELTEVIK_AccionActual.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Editar stores the row's Id here so the next search reselects it; Nuevo leaves it unchanged.
    ''' </summary>
    Public KeyBuscar As String


    ''' <summary>
    ''' Searches again whenever the form regains focus, so what the edit screen saved shows up.
    ''' </summary>
    Private Sub FormBRemConfigContratos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBRemConfigContratos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRemConfigContratos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The choice button only shows when a caller waits for a record.
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        ' Creating and editing are hidden while choosing, and double-click follows the same mode.
        ButtonNuevo.Visible = Not (MOD_AccionActual = "Seleccionar")
        ButtonEditar.Visible = Not (MOD_AccionActual = "Seleccionar")
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' Only the client and company filter this list.
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemConfigContratos_Buscar @Cliente,@Empresa", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim SBuscar As New BindingSource
        Dim DTBuscar As New DataTable
        Try
            DataAdapter.Fill(DTBuscar)
            SBuscar.DataSource = DTBuscar
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = SBuscar
        ' KeyBuscar brings the row last edited back into view.
        If KeyBuscar <> "" AndAlso DTBuscar.Columns.Contains("Id") Then
            Dim i As Integer = SBuscar.Find("Id", KeyBuscar)
            If i >= 0 Then
                SBuscar.Position = i
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Hands the chosen row back through the shared values the caller reads after ShowDialog.
    ''' </summary>
    Private Sub Seleccionar()
        ' With no row selected, the form stays open and varstr1 keeps its previous value.
        If Not HayFila(DGVBuscar) Then Exit Sub
        VELTEVIK_varstr1 = Valor(DGVBuscar, "Uso")
        Me.Close()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Seleccionar()
        Else
            Editar()
        End If
    End Sub

    ''' <summary>
    ''' The edit screen gets Uso in slot 1 and the numeric Id in slot 2; Val makes a non-numeric Id
    ''' 0.
    ''' </summary>
    Private Sub Editar()
        If Not HayFila(DGVBuscar) Then Exit Sub
        Dim f As New FormERemConfigContratos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = Valor(DGVBuscar, "Uso")
        VELTEVIK_LlaveActual2 = Val(Valor(DGVBuscar, "Id"))
        KeyBuscar = Valor(DGVBuscar, "Id")
        ' ShowDialog blocks until the edit screen closes; the refresh then comes from Activated.
        f.ShowDialog()
    End Sub

    Private Sub Nuevo()
        Dim f As New FormERemConfigContratos
        ' Nuevo passes an empty key and id 0 where Editar passes the row's values.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_LlaveActual2 = 0
        f.ShowDialog()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

End Class
