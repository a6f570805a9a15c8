' Lists the warehouses recorded for one project key and lets the user pick one. Load copies the
' global action and key into fields, sets the captions, then fills the grid through Llena_Datos.
' Llena_Datos also reruns on every activation, so the list refreshes when the project dialog or
' help window hands focus back. Choosing a row by button or double-click stores its Bodega value
' in VELTEVIK_varstr1 and closes the form.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormBObraBodegas

    Public MOD_AccionActual As String
    Public xObra As String

    Private Sub FormBObraBodegas_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Llena_Datos()
    End Sub

    Private Sub FormBObraBodegas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ModuloConstructor.ClearMemory()
    End Sub

    Private Sub FormBObraBodegas_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Load keeps its own copies of the action and key, because the project and help buttons
        ' later overwrite VELTEVIK_LlaveActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        xObra = VELTEVIK_LlaveActual

        Inicia_campos()
        Llena_Datos()
        ' These captions replace the ones Inicia_campos just set, so the user sees the alias and
        ' project name set here.
        Me.Text = VELTEVIK_AliasBodega & " de " & VELTEVIK_NombreCR
        Label1.Text = VELTEVIK_AliasBodega & " de " & VELTEVIK_NombreCR & " búsqueda"
        ButtonEditar.Text = "Ver " & VELTEVIK_NombreCR
        DGVBuscar.Columns("Bodega").HeaderText = VELTEVIK_AliasBodega
    End Sub

    Private Sub Llena_Datos()

        Abre_Coneccion(False)

        Dim Sql As String = "exec TORVEREX_mobrasbodega_Buscar1 @Cliente, @Empresa, @Obra"
        Dim Ds As New DataSet
        Dim Da As New SqlClient.SqlDataAdapter(Sql, Conn)
        ' Appending "" turns a Nothing global into an empty string, so each parameter is sent as
        ' text rather than as a missing value.
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Da.SelectCommand.Parameters.AddWithValue("@Obra", xObra & "")
        Try
            Da.Fill(Ds, "Bodega")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' If Fill failed, the error has been shown and the connection is still closed; if no
        ' Bodega table was created, the grid is bound to Nothing and shows empty.
        Cierra_Coneccion()
        DGVBuscar.DataSource = Ds.Tables("Bodega")
        DGVBuscar.Refresh()

    End Sub


    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub
    Private Sub Editar(ByVal Param As String)

        ' Nothing happens unless a current cell exists and is selected; with full-row, single
        ' selection, that cell identifies exactly one row.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Seleccionar" Then
                    VELTEVIK_varstr1 = DGVBuscar("Bodega", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If

    End Sub


    Private Sub Inicia_campos()

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Me.Text = "Bodegas de " & VELTEVIK_NombreCR.Trim
        Label1.Text = Me.Text & " Busqueda"
        ButtonEditar.Text = "Ver " & VELTEVIK_NombreCR.Trim

    End Sub

    Private Sub ButtonEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEditar.Click
        Dim FO As New FormEObras
        ' An empty key means a central warehouse with no project, so there is no project to open.
        If xObra <> "" Then
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = xObra
            FO.ShowDialog()
        Else
            MsgBox(VELTEVIK_AliasBodega & " Central. No tiene " & VELTEVIK_NombreCR & " especifica(o).")
        End If
        FO.Dispose()
    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBObraBodegas"
        Ayuda.Show()
    End Sub
End Class
