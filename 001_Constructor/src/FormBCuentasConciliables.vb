' Loads the reconcilable accounts for the current client, company and year into a grid through a
' stored procedure, and opens the reconciliation form for the row the user picks. Load makes the
' grid single-row, full-row select, and both the button and a double-click route to Editar. Editar
' writes the chosen row's Cuenta and Nombre into shared key globals before showing the form.
' Option Compare Text makes the "Seleccionar" check case-insensitive.
Option Compare Text

Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing


Public Class FormBCuentasConciliables

    Private Sub FormBCuentasConciliables_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCuentasConciliables_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicia_campos()
        ' The connection is closed at the end even when Fill fails, because the exception is
        ' caught and only shown.
        Abre_Coneccion(False)
        Dim StrSql As String = "exec TORVEREX_mplancuenta_buscarconcil @Cliente, @Empresa, @Anio"

        Dim ds As New DataSet
        Dim TableSqlAdapter As New SqlDataAdapter(StrSql, Conn)
        ' Appending "" turns a Nothing value into an empty string, so the parameter is never null.
        TableSqlAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        TableSqlAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Only the year of VELTEVIK_Fecha is passed; any date in 2015 sends 2015.
        TableSqlAdapter.SelectCommand.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        ' Llena el DataSet
        Try
            TableSqlAdapter.Fill(ds, "Contactos")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' If Fill failed, the table named "Contactos" is absent, Tables returns Nothing and the
        ' grid shows no rows.
        DGVBuscar.DataSource = ds.Tables("Contactos")
        DGVBuscar.Refresh()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")

    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim ObjForm As New FormEConciliacion
        ' This guard covers an empty grid, where there is no current cell.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Seleccionar" Then
                    VELTEVIK_LlaveActual = DGVBuscar.Item("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    ObjForm.Show()
                End If

            End If

        End If
    End Sub

    Private Sub Inicia_campos()
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ObjAyuda As New FormAAyuda
        ' The help form is keyed through the same global, which overwrites any selected account
        ' key.
        VELTEVIK_LlaveActual = "FormBCuentasConciliables"
        ObjAyuda.Show()
    End Sub

End Class
